Namespace My

    ''' <summary>
    ''' Mono's Visual Basic runtime never shows the splash screen (its OnInitialize leaves it out), so
    ''' when the runtime has not created it, the program shows it itself for two seconds before the
    ''' main form.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Dim resultat As Boolean = MyBase.OnInitialize(commandLineArgs)
            If Me.SplashScreen Is Nothing Then
                Me.OnCreateSplashScreen()
                Me.SplashScreen.Show()
                Dim fin As Date = Now.AddSeconds(2)
                While Now < fin
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                Me.SplashScreen.Close()
            End If
            Return resultat
        End Function

    End Class

End Namespace

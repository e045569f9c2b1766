''' <summary>
''' Changes the machine password at the RAMQ: the service proposes a new one, the program confirms
''' it, and only then is it saved in the configuration. The old one stays when either call fails.
''' </summary>
Public Class MotDePasse
    Dim fConfig As New Configuration

    Public Sub ChangerMotPasseMachine()
        uGlobal.AjouterUnLog("Debut de la procédure ChangerMotPasseMachine")

        Dim strNouveau As String = ""
        Dim strMessage As String = ""
        Dim strResultat As String
        Dim blnErreur As Boolean = True
        Dim webService As New WebServiceRAMQ_PW.ChangMotpsIdMachin()
        webService.Url = My.Settings.ZalveLio_WebServiceRAMQ_PW_ChangMotpsIdMachin

        Try
            webService.RenouvelerIdMachin(fConfig.IDMachine, fConfig.PWMachine, strNouveau, strMessage)
            If strMessage = String.Empty Then
                webService.ConfirmerRenouvIdMachin(fConfig.IDMachine, fConfig.PWMachine, strNouveau, strMessage)
            End If

            If strMessage <> String.Empty Then
                strResultat = uGlobal.TraiterErreurXML(strMessage)
            Else
                fConfig.PWMachine = strNouveau
                fConfig.EnregistreConfig()
                strResultat = "Le mot de passe machine a été changé."
                blnErreur = False
            End If
        Catch ex As Exception
            strResultat = uGlobal.TraiterErreur(ex.ToString)
        End Try

        uGlobal.AjouterUnLog(strResultat)
        If blnErreur Then
            uGlobal.AjouterUnRegistre("Impossible de changer le mot de passe machine : " & fConfig.IDMachine, strResultat, True, "")
        Else
            uGlobal.AjouterUnRegistre("Changement du mot de passe machine fait avec succès.", fConfig.IDMachine, False, "")
        End If

        MessageBox.Show(strResultat, "ZalveLio", MessageBoxButtons.OK, If(blnErreur, MessageBoxIcon.Error, MessageBoxIcon.Information))
    End Sub

End Class

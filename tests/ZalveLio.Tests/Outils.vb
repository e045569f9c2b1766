''' <summary>
''' What the tests share: the configuration beside the test assembly (the program's own folder here),
''' the RAMQ stand-in, the register, and the closing of the dialogs that the program opens.
''' </summary>
Public Module Outils
    Public ReadOnly Dossier As String = Path.GetDirectoryName(GetType(Outils).Assembly.Location)

    ''' <summary>
    ''' Writes a complete ConfigGMF.xml through Configuration, its Path a new folder holding GMF\,
    ''' GMF\Erreur\ and GMF\PDF\, and returns that Path.
    ''' </summary>
    Public Function Configurer(Optional ByVal motDePasse As String = "secret1", Optional ByVal utilisateur As String = "DR001", Optional ByVal gm0042 As String = "NON") As String
        Dim racine As String = Path.Combine(Path.GetTempPath(), "zalvelio-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(racine & "GMF/Erreur")
        Directory.CreateDirectory(racine & "GMF/PDF")
        File.Delete(Path.Combine(Dossier, "ConfigGMF.xml"))
        Dim conf As New ZalveLio.Configuration
        conf.IDMachine = "MACH01"
        conf.PWMachine = motDePasse
        conf.NumeroGMF = "GMF123"
        conf.IdentifiantUtilisateur = utilisateur
        conf.PathMedisoft = racine
        conf.GM0042 = gm0042
        conf.EnregistreConfig()
        Return racine
    End Function

    Public Function Ecrire(ByVal chemin As String, ByVal contenu As String) As String
        File.WriteAllText(chemin, contenu)
        Return chemin
    End Function

    Public Function Adulte(ByVal dossier As String, ByVal nom As String, ByVal nam As String) As String
        Return Ecrire(dossier & nom & ".xml", "<inscription><pers_assu nam=""" & nam & """ /></inscription>")
    End Function

    ''' <summary>
    ''' Enrols and confirms as FormMain does; True when both went through.
    ''' </summary>
    Public Function Inscrire(ByVal chemin As String) As Boolean
        Dim inscription As New ZalveLio.Inscription(chemin)
        Return inscription.InscrireLePatient() AndAlso inscription.ConfirmerInscription()
    End Function

    Public Function DernierRegistre() As XmlElement
        Dim doc As New XmlDocument
        doc.Load(Path.Combine(Dossier, "Registre.xml"))
        Return CType(doc.DocumentElement.LastChild, XmlElement)
    End Function

    ''' <summary>
    ''' Runs action while a timer hands each dialog that it opens to examiner, then closes it.
    ''' </summary>
    Public Sub FermerLesDialogues(ByVal action As Action, Optional ByVal examiner As Action(Of Form) = Nothing)
        Dim minuterie As New Timer With {.Interval = 300}
        AddHandler minuterie.Tick, Sub()
                                       For Each fenetre As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           If examiner IsNot Nothing Then examiner(fenetre)
                                           fenetre.Close()
                                       Next
                                   End Sub
        minuterie.Start()
        Try
            action()
        Finally
            minuterie.Dispose()
        End Try
    End Sub
End Module

''' <summary>
''' The RAMQ stand-in, started on the port that the settings name and stopped with the test class.
''' </summary>
Public Class Serveur
    Implements IDisposable

    Private ReadOnly fProcessus As Process

    Public Sub New()
        Dim port As Integer = New Uri(New ZalveLio.WebServiceRAMQ_Insc.InscrPersAssuGmf().Url).Port
        fProcessus = Process.Start(New ProcessStartInfo("mono", "ServeurRAMQ.exe " & port & " MACH01 secret1") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Dossier})
        fProcessus.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        fProcessus.Kill()
        fProcessus.WaitForExit()
    End Sub
End Class

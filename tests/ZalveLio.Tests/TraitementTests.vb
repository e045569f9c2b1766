''' <summary>
''' The timed processing of GMF\ and the patient list, against the RAMQ stand-in.
''' </summary>
Public Class TraitementTests
    Implements IClassFixture(Of Serveur)

    <Fact>
    Public Sub UnBalayageTraiteChaqueSorteDeFichier()
        Dim racine As String = Configurer()
        Dim gmf As String = racine & "GMF/"
        ' These two go to the root rather than GMF/, so they are enrolled here directly and the
        ' scan never sees them.
        Assert.True(Inscrire(Adulte(racine, "A_000000000000011", "TRAI70070701")))
        Assert.True(Inscrire(Adulte(racine, "A_000000000000012", "TRAI70070702")))
        ' From here on, files go into GMF/, where the scan finds them by their letter and
        ' underscore prefix.
        Adulte(gmf, "A_000000000000013", "TRAI70070703")
        Ecrire(gmf & "M_000000000000013.xml", "<modification><pers_repre /></modification>")
        ' The .txt that shares M_13's name holds the NAM to modify, followed by empty lines.
        Ecrire(gmf & "M_000000000000013.txt", "TRAI70070701" & vbLf & vbLf & vbLf)
        Ecrire(gmf & "S_000000000000013.xml", "<desinscription><NAM>TRAI70070702</NAM><PRENOM /><NAMPARENT /><RAISON>7</RAISON><DATE>2026-12-15</DATE></desinscription>")
        ' S_14 names a NAM that was never enrolled; it is the one file expected to end up in
        ' GMF/Erreur.
        Ecrire(gmf & "S_000000000000014.xml", "<desinscription><NAM>TRAI70070709</NAM><PRENOM /><NAMPARENT /><RAISON>7</RAISON><DATE>2026-12-15</DATE></desinscription>")
        Ecrire(gmf & "L_000000000000013.xml", "<liste />")
        ' M_12 is expected to remain in GMF/, which is why the wait below stops at one file left.
        Ecrire(gmf & "M_000000000000012.xml", "<modification><disp_resid /></modification>")

        Using fenetre As New ZalveLio.FormMain
            fenetre.Show()
            Dim limite As Date = Now.AddSeconds(40)
            ' Pumps messages so the form's Timer can tick on this thread. It polls for up to 40
            ' seconds until one ?_ file remains; the .txt counts toward that pattern as well.
            While Directory.GetFiles(gmf, "?_*.*").Length > 1 AndAlso Now < limite
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            Assert.Equal("Fichiers traités avec succès : 3", fenetre.ToolStripStatusLabelOk.Text)
            Assert.Equal("Fichiers en erreur : 1", fenetre.ToolStripStatusLabelErreur.Text)
            Assert.True(fenetre.bStart.Enabled)
        End Using

        ' Besides M_12 remaining, A_13 gets its PDF and liste.xml is expected to name
        ' TRAI70070701, enrolled earlier in this test.
        Assert.Equal({"M_000000000000012.xml"}, Directory.GetFiles(gmf, "?_*.*").Select(Function(f) Path.GetFileName(f)))
        Assert.True(File.Exists(gmf & "PDF/A_000000000000013.pdf"))
        Assert.Contains("TRAI70070701", File.ReadAllText(gmf & "liste.xml"))
        Assert.Equal({"S_000000000000014.xml"}, Directory.GetFiles(gmf & "Erreur").Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Public Sub LaListeNommeLesPersonnesInscrites()
        Dim racine As String = Configurer()
        Assert.True(Inscrire(Adulte(racine & "GMF/", "A_000000000000015", "LIST80080808")))
        ' The list is written to the given path and should name the person just enrolled.
        Call New ZalveLio.ObtenirListeGMF().ObtenirListePatientGMF(racine & "GMF/liste.xml", False)
        Assert.Contains("LIST80080808", File.ReadAllText(racine & "GMF/liste.xml"))

        ' A fresh folder means liste.xml cannot already exist. With a refused password none is
        ' written, and the register's last entry is an error.
        racine = Configurer(motDePasse:="mauvais")
        Call New ZalveLio.ObtenirListeGMF().ObtenirListePatientGMF(racine & "GMF/liste.xml", False)
        Assert.False(File.Exists(racine & "GMF/liste.xml"))
        Assert.Equal("True", DernierRegistre()("Erreur").InnerText)
    End Sub

End Class

''' <summary>
''' The machine password, with a stand-in of its own since the change stays in it.
''' </summary>
Public Class MotDePasseTests
    Implements IClassFixture(Of Serveur)

    <Fact>
    Public Sub LeNouveauMotDePasseRemplaceLAncien()
        Dim racine As String = Configurer()
        Dim affiche As String = Nothing
        ' Copies the password shown in the modal FormConfig before FermerLesDialogues closes it.
        Dim examiner As Action(Of Form) = Sub(dialogue) affiche = CType(dialogue, ZalveLio.FormConfig).ePWMachine.Text
        Using fenetre As New ZalveLio.FormMain
            fenetre.Show()
            ' bConfig is locked while processing runs, so processing is stopped first.
            fenetre.bStart.PerformClick()
            FermerLesDialogues(AddressOf fenetre.bConfig.PerformClick, examiner)
            Assert.Equal("secret1", affiche)
            FermerLesDialogues(AddressOf fenetre.bMotDePasse.PerformClick)
            FermerLesDialogues(AddressOf fenetre.bConfig.PerformClick, examiner)
        End Using
        Assert.NotEqual("secret1", affiche)
        Assert.Equal(New ZalveLio.Configuration().PWMachine, affiche)
        Assert.True(Inscrire(Adulte(racine & "GMF/", "A_000000000000016", "PASS90090901")))

        racine = Configurer()
        Assert.False(New ZalveLio.Inscription(Adulte(racine & "GMF/", "A_000000000000017", "PASS90090902")).InscrireLePatient())
    End Sub

    <Fact>
    Public Sub UnMauvaisMotDePasseLaisseLaConfiguration()
        Configurer(motDePasse:="mauvais")
        Dim avant As String = File.ReadAllText(Path.Combine(Dossier, "ConfigGMF.xml"))
        FermerLesDialogues(AddressOf New ZalveLio.MotDePasse().ChangerMotPasseMachine)
        Assert.Equal(avant, File.ReadAllText(Path.Combine(Dossier, "ConfigGMF.xml")))
        Assert.Equal("True", DernierRegistre()("Erreur").InnerText)
    End Sub

End Class

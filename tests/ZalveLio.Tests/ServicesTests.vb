''' <summary>
''' Enrolment, modification and unenrolment against the RAMQ stand-in, through the program's classes.
''' </summary>
Public Class ServicesTests
    Implements IClassFixture(Of Serveur)

    <Fact>
    Public Sub UnAdulteEstInscritAvecSonFormulaire()
        ' A successful enrolment is expected to write a PDF named after the XML file into GMF/PDF.
        ' It should also log a non-error register entry naming the NAM.
        Dim racine As String = Configurer()
        Assert.True(Inscrire(Adulte(racine & "GMF/", "A_000000000000001", "ADUL10010101")))
        Assert.StartsWith("%PDF", File.ReadAllText(racine & "GMF/PDF/A_000000000000001.pdf"))
        Assert.Equal("False", DernierRegistre()("Erreur").InnerText)
        Assert.Contains("ADUL10010101", DernierRegistre()("Description").InnerText)
    End Sub

    <Fact>
    Public Sub UnePersonneDUnAutreMedecinSuitLaReponseGM0042()
        Dim racine As String = Configurer()
        ' DR001 enrols this NAM first, so for the later requests the person belongs to another
        ' physician.
        Assert.True(Inscrire(Adulte(racine & "GMF/", "A_000000000000002", "AUTR20020202")))

        ' The new folder from Configurer is ignored, so the requests keep using the first folder;
        ' only the user and GM0042 change.
        Configurer(utilisateur:="DR002", gm0042:="NON")
        Dim refusee As String = Adulte(racine & "GMF/", "A_000000000000003", "AUTR20020202")
        Assert.False(New ZalveLio.Inscription(refusee).InscrireLePatient())
        ' With GM0042 at NON the refusal is written back into the request file itself.
        Assert.Contains("GM-0042", File.ReadAllText(refusee))

        Configurer(utilisateur:="DR002", gm0042:="")
        ' With an empty GM0042 the enrolment is refused too, and the register's last description
        ' starts with the GM-0042 code.
        Assert.False(New ZalveLio.Inscription(Adulte(racine & "GMF/", "A_000000000000018", "AUTR20020202")).InscrireLePatient())
        Assert.StartsWith("GM-0042", DernierRegistre()("Description").InnerText)

        Configurer(utilisateur:="DR003", gm0042:="OUI")
        ' With OUI, a third physician can take the person that another physician already holds.
        Assert.True(Inscrire(Adulte(racine & "GMF/", "A_000000000000004", "AUTR20020202")))
    End Sub

    <Fact>
    Public Sub UnNouveauNeEstInscritParLeNamDuParent()
        Dim racine As String = Configurer()
        ' A newborn has only a first name on pers_assu and is enrolled through nam_paren. The
        ' register then names the parent's NAM.
        Dim chemin As String = Ecrire(racine & "GMF/A_000000000000005.xml", "<inscription><pers_assu pre=""Léa"" /><nam_paren>PARE30030303</nam_paren></inscription>")
        Assert.True(Inscrire(chemin))
        Assert.True(File.Exists(racine & "GMF/PDF/A_000000000000005.pdf"))
        Assert.Contains("PARE30030303", DernierRegistre()("Description").InnerText)
    End Sub

    <Fact>
    Public Sub UneModificationSuitLeTypeDeChangement()
        Dim racine As String = Configurer()
        Assert.True(Inscrire(Adulte(racine & "GMF/", "A_000000000000006", "MODI40040404")))
        ' A child under the same parent NAM lets the second modification pick a person out by
        ' first name.
        Assert.True(Inscrire(Ecrire(racine & "GMF/A_000000000000007.xml", "<inscription><pers_assu pre=""Noé"" /><nam_paren>MODI40040404</nam_paren></inscription>")))

        Dim modification As String = Ecrire(racine & "GMF/M_000000000000001.xml", "<modification><disp_resid /></modification>")
        ' The same disp_resid file serves the adult (no first name) and the child (Noé).
        Assert.True(New ZalveLio.Modification(modification, "MODI40040404").ModifierInscription())
        Assert.True(New ZalveLio.Modification(modification, "MODI40040404", "Noé").ModifierInscription())
        Dim sansType As String = Ecrire(racine & "GMF/M_000000000000002.xml", "<modification><autre /></modification>")
        ' An element other than a known change type makes ModifierInscription return False.
        Assert.False(New ZalveLio.Modification(sansType, "MODI40040404").ModifierInscription())
    End Sub

    <Fact>
    Public Sub UneDesinscriptionRetireLaPersonne()
        Dim racine As String = Configurer()
        Assert.True(Inscrire(Adulte(racine & "GMF/", "A_000000000000008", "DESI50050505")))
        Assert.True(Inscrire(Ecrire(racine & "GMF/A_000000000000009.xml", "<inscription><pers_assu pre=""Zoé"" /><nam_paren>DESI50050505</nam_paren></inscription>")))

        ' Each call rewrites S_000000000000001.xml, so every Desinscription reads what was just
        ' written. Reason 6 removes the adult by NAM; reason 12 removes the child by first name
        ' and parent NAM.
        Assert.True(New ZalveLio.Desinscription(Desinscrire(racine, "DESI50050505", "", "", "6", "2026-12-15")).DesinscrireUnPatient())
        Assert.True(New ZalveLio.Desinscription(Desinscrire(racine, "", "Zoé", "DESI50050505", "12", "2026-12-15")).DesinscrireUnPatient())
        ' The adult is already removed, so a second unenrolment fails.
        Assert.False(New ZalveLio.Desinscription(Desinscrire(racine, "DESI50050505", "", "", "6", "2026-12-15")).DesinscrireUnPatient())

        ' An invalid reason or date makes the constructor throw these exact messages, so
        ' DesinscrireUnPatient is never reached.
        Assert.Equal("La raison de la désinscription est invalide", Assert.Throws(Of Exception)(Function() New ZalveLio.Desinscription(Desinscrire(racine, "DESI50050505", "", "", "9", "2026-12-15"))).Message)
        Assert.Equal("La date n'est pas valide", Assert.Throws(Of Exception)(Function() New ZalveLio.Desinscription(Desinscrire(racine, "DESI50050505", "", "", "6", "hier"))).Message)
    End Sub

    Private Function Desinscrire(ByVal racine As String, ByVal nam As String, ByVal prenom As String, ByVal namParent As String, ByVal raison As String, ByVal dateDesinscription As String) As String
        Return Ecrire(racine & "GMF/S_000000000000001.xml", "<desinscription><NAM>" & nam & "</NAM><PRENOM>" & prenom & "</PRENOM><NAMPARENT>" & namParent &
                      "</NAMPARENT><RAISON>" & raison & "</RAISON><DATE>" & dateDesinscription & "</DATE></desinscription>")
    End Function

    <Fact>
    Public Sub UnMauvaisMotDePasseMachineEstRefuse()
        Dim racine As String = Configurer(motDePasse:="mauvais")
        Assert.False(New ZalveLio.Inscription(Adulte(racine & "GMF/", "A_000000000000010", "REFU60060606")).InscrireLePatient())
        Assert.Equal("True", DernierRegistre()("Erreur").InnerText)
        Assert.Contains("WebException", DernierRegistre()("Description").InnerText)
    End Sub

End Class

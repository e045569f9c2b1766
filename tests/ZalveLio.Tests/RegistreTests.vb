''' <summary>
''' The register of transactions, as the Registre button shows it, and the texts of the replies.
''' </summary>
Public Class RegistreTests

    <Fact>
    Public Sub LesTransactionsParaissentDansLeBonOnglet()
        Configurer()
        ' Deleting Registre.xml leaves only the three entries below; the True flag sends an entry
        ' to the error list.
        File.Delete(Path.Combine(Dossier, "Registre.xml"))
        ZalveLio.AjouterUnRegistre("Premier échec", "GM-0012 : en attente", True, "A_1.xml")
        ZalveLio.AjouterUnRegistre("Réussite", "TREJ45062515", False, "A_2.xml")
        ZalveLio.AjouterUnRegistre("Second échec", "refusé", True, "A_3.xml")

        Dim erreurs As String()() = Nothing
        Dim reussites As String()() = Nothing
        Using fenetre As New ZalveLio.FormMain
            fenetre.Show()
            ' Showing the form started processing, so this click toggles it off before the
            ' register is opened.
            fenetre.bStart.PerformClick()
            ' The register opens as a modal dialog, so both lists are read in the examiner
            ' callback, before FermerLesDialogues closes it.
            FermerLesDialogues(AddressOf fenetre.bRegistre.PerformClick,
                               Sub(dialogue)
                                   Dim registre As ZalveLio.FormRegistre = CType(dialogue, ZalveLio.FormRegistre)
                                   erreurs = Lignes(registre.ListView)
                                   reussites = Lignes(registre.ListView2)
                               End Sub)
        End Using

        ' Errors are listed newest first. Column 0 holds the date as yyyy-MM-dd, column 2 the
        ' title and column 3 the description.
        Assert.Equal({"Second échec", "Premier échec"}, erreurs.Select(Function(l) l(2)))
        Assert.Equal("GM-0012 : en attente", erreurs(1)(3))
        Assert.Equal(Now.ToString("yyyy-MM-dd"), erreurs(0)(0))
        Assert.Equal({"Réussite"}, reussites.Select(Function(l) l(2)))
        Assert.Equal("TREJ45062515", reussites(0)(3))
    End Sub

    ''' <summary>
    ''' Turns each row into its subitem texts; the first subitem is the item's own text.
    ''' </summary>
    Private Function Lignes(ByVal liste As ListView) As String()()
        Return liste.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub UneReponseDErreurDonneCodeEtMessage()
        ' CODE and MESSAGE are joined with " : " and &amp; comes back as &. An unthrown Exception
        ' has no stack trace, so its text comes back unchanged.
        Assert.Equal("GM-0012 : Déjà inscrite & en attente", ZalveLio.TraiterErreurXML("<Retour><IDENTIFIANT>ERREUR</IDENTIFIANT><CODE>GM-0012</CODE><MESSAGE>Déjà inscrite &amp; en attente</MESSAGE></Retour>"))
        Assert.Equal("System.Exception: refusé", ZalveLio.TraiterErreur(New Exception("refusé").ToString()))
    End Sub

End Class

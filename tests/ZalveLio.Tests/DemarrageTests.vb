''' <summary>
''' The start of the program and its configuration.
''' </summary>
Public Class DemarrageTests

    <Fact>
    Public Sub UneConfigurationIncompleteDesactiveLesBoutons()
        ' Configurer first writes a complete configuration, so blanking NumeroGMF and saving
        ' leaves exactly one field missing. Showing the form should then leave only bConfig usable
        ' and the timer stopped.
        Configurer()
        Dim conf As New ZalveLio.Configuration
        conf.NumeroGMF = ""
        conf.EnregistreConfig()
        Using fenetre As New ZalveLio.FormMain
            fenetre.Show()
            Assert.False(fenetre.bStart.Enabled)
            Assert.False(fenetre.bObtenirListe.Enabled)
            Assert.False(fenetre.bMotDePasse.Enabled)
            Assert.True(fenetre.bConfig.Enabled)
            Assert.False(fenetre.Timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub UneConfigurationCompleteDemarreLeTraitement()
        ' With Configurer's complete configuration, showing the form is expected to start
        ' processing right away. The Start button then reads Arrêter, ignoring surrounding spaces,
        ' and bConfig is locked.
        Configurer()
        Using fenetre As New ZalveLio.FormMain
            fenetre.Show()
            Assert.Equal("Arrêter", fenetre.bStart.Text.Trim())
            Assert.True(fenetre.Timer.Enabled)
            Assert.False(fenetre.bConfig.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LaConfigurationEnregistreeEstRelue()
        ' The password holds & and <, so reading ConfigGMF.xml back checks that these characters
        ' survive. Configurer never sets GM0057, yet it reads NON.
        Dim racine As String = Configurer(motDePasse:="a&b<c", gm0042:="OUI")
        Dim conf As New ZalveLio.Configuration
        Assert.False(conf.ManqueInfo)
        Assert.Equal("a&b<c", conf.PWMachine)
        Assert.Equal("MACH01", conf.IDMachine)
        Assert.Equal("GMF123", conf.NumeroGMF)
        Assert.Equal("DR001", conf.IdentifiantUtilisateur)
        Assert.Equal(racine, conf.PathMedisoft)
        Assert.Equal("OUI", conf.GM0042)
        Assert.Equal("NON", conf.GM0057)

        ' The change is not saved, so ManqueInfo follows the values held in memory.
        conf.IdentifiantUtilisateur = ""
        Assert.True(conf.ManqueInfo)
    End Sub

End Class

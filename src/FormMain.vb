''' <summary>
''' Runs a polling loop over the GMF request folder of the configured path, dispatching each request
''' file by its two-letter prefix to registration, modification, unregistration or list retrieval. A
''' timer counts down in Temps; when it passes zero, Timer_Tick stops the timer, rescans the folder
''' into ListBoxFichiers and runs TraiterFichierXML, which hands each file to its handler. Each
''' handler deletes the request on success or moves it to the Erreur subfolder on failure. The
''' handlers share the NbOk and NbErreur counters shown in the status bar. bStart toggles the loop,
''' and settings and registry buttons stay disabled while it runs.
''' </summary>
Public Class FormMain
    ''' <summary>
    ''' Ticks left before the next scan, reset to Timer.Interval / 100. The Double quotient is
    ''' rounded into the Integer, so an interval of 1000 gives 10 and one of 250 gives 2.
    ''' </summary>
    Private Temps As Integer
    ''' <summary>
    ''' NbErreur and NbOk are set to zero only in FormMain_Load, so they add up over the whole
    ''' session, across every start and stop.
    ''' </summary>
    Private NbErreur As Integer
    Private NbOk As Integer

    Private Sub bMotDePasse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMotDePasse.Click
        Dim MotPasse As New MotDePasse
        MotPasse.ChangerMotPasseMachine()
    End Sub

    Private Sub bObtenirListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bObtenirListe.Click
        Dim Lst As New ObtenirListeGMF
        Dim Conf As New Configuration
        Lst.ObtenirListePatientGMF(Conf.PathMedisoft & "GMF\liste.xml", True)
    End Sub

    ''' <summary>
    ''' GetFiles looks only at the top level, so files already moved to the Erreur subfolder are not
    ''' picked up again.
    ''' </summary>
    Private Sub Verification_Nouveau_Fichier()
        Dim Conf As New Configuration
        Dim di As New System.IO.DirectoryInfo(Conf.PathMedisoft & "GMF\")
        Dim FileFound As System.IO.FileInfo
        ListBoxFichiers.Items.Clear()
        For Each FileFound In di.GetFiles
            ' Only .xml files whose base name is exactly 17 characters are kept, for example a
            ' two-character prefix such as "A_" followed by 15 more. This length also guarantees
            ' that the later Substring(0, 2) has enough characters.
            If System.IO.Path.GetExtension(FileFound.FullName).ToUpper = ".XML" _
                   And System.IO.Path.GetFileNameWithoutExtension(FileFound.FullName).Length = 17 Then
                ListBoxFichiers.Items.Add(FileFound.FullName)
            End If

        Next
    End Sub

    Private Sub InscrireUnPatient(ByVal unPath As String)
        Dim Inscription As Inscription
        Dim conf As New Configuration
        Inscription = New Inscription(unPath)
        Try
            ' On success the registration is confirmed before the XML is deleted; on failure it is
            ' cancelled and the XML is kept in Erreur. A counter only goes up once its delete or
            ' move has returned without an exception.
            If Inscription.InscrireLePatient Then
                Inscription.ConfirmerInscription()
                IO.File.Delete(unPath)
                NbOk += 1
            Else
                Inscription.AnnulerInscriptionPatient()
                ' File.Move throws if a file of the same name is already in Erreur. The catch
                ' below then logs it, the request stays in place and is rescanned on the next
                ' cycle.
                IO.File.Move(unPath, conf.PathMedisoft & "GMF\Erreur\" & IO.Path.GetFileName(unPath))
                NbErreur += 1
            End If
        Catch ex As Exception
            AjouterUnLog("Impossible de déplacer ou supprimer le fichier XML d'inscription.")
        End Try
        ToolStripStatusLabelOk.Text = "Fichiers traités avec succès : " & NbOk.ToString
        ToolStripStatusLabelErreur.Text = "Fichiers en erreur : " & NbErreur.ToString
        Application.DoEvents()
    End Sub

    Private Sub ModifierUnPatient(ByVal unPath As String)
        Dim conf As New Configuration
        Dim Modification As Modification
        Dim NAM, NAMParent, Prenom, unPathTXT As String
        Dim Reussi As Boolean
        Dim LecteurTXT As System.IO.StreamReader
        ' The companion .txt holds three lines, in order: NAM, first name, parent NAM. The reader
        ' is opened outside the Try, so a missing .txt goes up to TraiterFichierXML.
        LecteurTXT = New IO.StreamReader(IO.Path.ChangeExtension(unPath, ".txt"))
        NAM = LecteurTXT.ReadLine
        Prenom = LecteurTXT.ReadLine
        NAMParent = LecteurTXT.ReadLine
        Reussi = False
        LecteurTXT.Close()

        ' ReadLine returns Nothing at end of file, and Nothing equals String.Empty here, so a
        ' missing first line also takes the newborn path.
        If NAM = String.Empty Then
            Modification = New Modification(unPath, NAMParent, Prenom)
            Reussi = Modification.ModifierInscription
        Else
            Modification = New Modification(unPath, NAM)
            Reussi = Modification.ModifierInscription
        End If
        ' unPathTXT names the same file that was read above; the XML and the TXT are deleted or
        ' moved to Erreur together.
        unPathTXT = IO.Path.GetDirectoryName(unPath) & "\" & IO.Path.GetFileNameWithoutExtension(unPath) & ".txt"
        Try
            If Reussi Then
                IO.File.Delete(unPath)
                IO.File.Delete(unPathTXT)
                NbOk += 1
            Else
                IO.File.Move(unPath, conf.PathMedisoft & "GMF\Erreur\" & IO.Path.GetFileName(unPath))
                IO.File.Move(unPathTXT, conf.PathMedisoft & "GMF\Erreur\" & IO.Path.GetFileName(unPathTXT))
                NbErreur += 1
            End If
        Catch ex As Exception
            AjouterUnLog("Impossible de déplacer ou supprimer les fichiers XML et TXT.")
        End Try
        ToolStripStatusLabelOk.Text = "Fichiers traités avec succès : " & NbOk.ToString
        ToolStripStatusLabelErreur.Text = "Fichiers en erreur : " & NbErreur.ToString
        Application.DoEvents()

    End Sub

    Private Sub DesinscrireUnPatient(ByVal unPath As String)
        Dim Conf As New Configuration
        ' The constructor runs outside the Try, so an exception from it reaches the catch in
        ' TraiterFichierXML instead of this one.
        Dim Desinscription As New Desinscription(unPath)
        Try
            If Desinscription.DesinscrireUnPatient Then
                IO.File.Delete(unPath)
                NbOk += 1
            Else
                IO.File.Move(unPath, Conf.PathMedisoft & "GMF\Erreur\" & IO.Path.GetFileName(unPath))
                NbErreur += 1
            End If
        Catch ex As Exception
            AjouterUnLog("Impossible de déplacer ou supprimer le fichiers XML de désinscription.")
        End Try
        ToolStripStatusLabelOk.Text = "Fichiers traités avec succès : " & NbOk.ToString
        ToolStripStatusLabelErreur.Text = "Fichiers en erreur : " & NbErreur.ToString
        Application.DoEvents()
    End Sub

    Private Sub ObtenirListeGMF(ByVal unPath As String)
        Dim Conf As New Configuration
        Dim Liste As New ObtenirListeGMF
        ' The previous liste.xml is removed before a new one is written; File.Delete does not
        ' throw when the file is absent. Unlike the other handlers, this one leaves NbOk and
        ' NbErreur unchanged.
        IO.File.Delete(Conf.PathMedisoft & "GMF\liste.xml")
        Liste.ObtenirListePatientGMF(Conf.PathMedisoft & "GMF\liste.xml", False)
        Try
            IO.File.Delete(unPath)
        Catch ex As Exception
            AjouterUnLog("Impossible de supprimer le fichiers XML de réception d'une liste.")
        End Try

    End Sub

    Private Sub TraiterFichierXML()
        Dim Ind As Integer
        Dim unNomTrunc As String
        ' Files are handled in scan order, with a 500 ms pause on the UI thread before each one. A
        ' prefix other than the four below matches nothing, so that file stays in the folder and
        ' is listed again at every scan.
        For Ind = 0 To ListBoxFichiers.Items.Count - 1
            Application.DoEvents()
            System.Threading.Thread.Sleep(500)
            Me.Refresh()
            unNomTrunc = IO.Path.GetFileNameWithoutExtension(ListBoxFichiers.Items(Ind).ToString).Substring(0, 2)
            ' A request that cannot be read (an M_ without its .txt, an S_ that fails its checks) is
            ' logged and left in the folder, and the batch goes on with the next file.
            Try
                If unNomTrunc = "A_" Then InscrireUnPatient(ListBoxFichiers.Items(Ind).ToString)
                If unNomTrunc = "M_" Then ModifierUnPatient(ListBoxFichiers.Items(Ind).ToString)
                If unNomTrunc = "S_" Then DesinscrireUnPatient(ListBoxFichiers.Items(Ind).ToString)
                If unNomTrunc = "L_" Then ObtenirListeGMF(ListBoxFichiers.Items(Ind).ToString)
            Catch ex As Exception
                AjouterUnLog("Impossible de traiter le fichier " & ListBoxFichiers.Items(Ind).ToString & " : " & ex.Message)
            End Try
        Next
        ListBoxFichiers.Items.Clear()
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick

        LabelTemps.Text = Temps.ToString & " sec."
        Temps = Temps - 1
        ' With Temps at 10 the label shows 10 down to 0, and the scan runs on the eleventh tick,
        ' when Temps reaches -1.
        If Temps < 0 Then
            ' The timer is stopped while files are processed because the handlers call
            ' Application.DoEvents. If it kept running, a pending Tick could start a second pass
            ' over the same list.
            Timer.Stop()
            LabelTemps.Text = "En traitement"
            Me.Refresh()
            Application.DoEvents()
            Try
                ' Temps is reset before the scan, so the next countdown begins in full even if
                ' processing throws.
                Temps = Timer.Interval / 100
                Verification_Nouveau_Fichier()
                If ListBoxFichiers.Items.Count > 0 Then
                    bStart.Enabled = False
                    TraiterFichierXML()
                    bStart.Enabled = True
                End If
            Catch ex As Exception
                AjouterUnLog("Erreur dans le Timer : " & ex.Message)
            End Try
            LabelTemps.Text = Temps.ToString & " sec."
            Timer.Start()
        End If

        ToolStripStatusLabelOk.Text = "Fichiers traités avec succès : " & NbOk.ToString
        ToolStripStatusLabelErreur.Text = "Fichiers en erreur : " & NbErreur.ToString

    End Sub

    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Conf As New Configuration

        Temps = Timer.Interval / 100
        NbOk = 0
        NbErreur = 0

        Me.Text = "ZalveLio  -  Version " & Application.ProductVersion.Substring(0, 3)

        ' When ManqueInfo is set, the loop is not started and only the configuration and registry
        ' buttons stay usable.
        If Conf.ManqueInfo Then
            bStart.Enabled = False
            bObtenirListe.Enabled = False
            bMotDePasse.Enabled = False
        Else
            ' PerformClick does nothing while the form is not yet visible, so the handler is called.
            bStart_Click(bStart, EventArgs.Empty)
        End If
    End Sub

    Private Sub bStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bStart.Click

        ' bStart acts as a toggle. Starting calls Timer_Tick at once so the label shows the full
        ' count without waiting one interval. Settings and registry are locked until the loop is
        ' stopped.
        If Not Timer.Enabled Then
            Timer.Start()
            bStart.Text = "Arrêter   "
            bStart.ImageIndex = 1
            bObtenirListe.Enabled = False
            bMotDePasse.Enabled = False
            bConfig.Enabled = False
            bRegistre.Enabled = False
            Temps = Timer.Interval / 100
            Timer_Tick(Timer, EventArgs.Empty)
        Else
            Timer.Stop()
            bStart.Text = "Commencer"
            bStart.ImageIndex = 0
            bObtenirListe.Enabled = True
            bMotDePasse.Enabled = True
            bConfig.Enabled = True
            bRegistre.Enabled = True
            LabelTemps.Text = "Arrêt"
        End If

    End Sub

    Private Sub bConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bConfig.Click
        Dim fConfig As New FormConfig
        fConfig.ShowDialog()
        Dim Config As New Configuration
        ' ManqueInfo is checked again after the dialog closes, so the buttons follow the settings
        ' just saved.
        If Config.ManqueInfo Then
            bStart.Enabled = False
            bObtenirListe.Enabled = False
            bMotDePasse.Enabled = False
        Else
            bStart.Enabled = True
            bObtenirListe.Enabled = True
            bMotDePasse.Enabled = True
        End If
    End Sub

    Private Sub FormMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape stops processing if it runs, otherwise closes the form; KeyPreview lets the
        ' form see the key first.
        If e.KeyChar = ChrW(Keys.Escape) Then
            If Timer.Enabled Then
                bStart.PerformClick()
            Else
                Me.Close()
            End If
        End If
    End Sub

    Private Sub bRegistre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRegistre.Click
        Dim fR As New FormRegistre
        fR.ShowDialog()
    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any answer other than Yes cancels the close. This also applies when the close comes from
        ' Escape.
        If MessageBox.Show("Voulez-vous réellement quitter ZalveLio ?", "ZalveLio", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
            <> Windows.Forms.DialogResult.Yes Then e.Cancel = True
    End Sub

End Class

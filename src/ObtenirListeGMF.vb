''' <summary>
''' Fetches the list of the patients enrolled in the configured GMF and saves it, as the reply's
''' first attachment, at the path given by the caller.
''' </summary>
Public Class ObtenirListeGMF
    Dim fConfig As New Configuration

    ''' <summary>
    ''' With afficher, a message box tells the outcome; without it (timed processing), only the log
    ''' and the register do.
    ''' </summary>
    Public Sub ObtenirListePatientGMF(ByVal chemin As String, ByVal afficher As Boolean)
        uGlobal.AjouterUnLog("Debut de la procédure ObtenirListePatientGMF")

        Dim ErreurXML As String = ""
        Dim strResultat As String
        Dim blnErreur As Boolean = True
        Dim webService As New WebServiceRAMQ_Insc.InscrPersAssuGmf()
        webService.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)

        Try
            webService.ObtenirListePersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, ErreurXML)
            If ErreurXML <> String.Empty Then
                strResultat = uGlobal.TraiterErreurXML(ErreurXML)
            Else
                uGlobal.EnregistrerFichierAttache(webService.ResponseSoapContext.Attachments.Item(0).Stream, chemin)
                strResultat = "La liste de la clientèle GMF est enregistrée : " & chemin
                blnErreur = False
            End If
        Catch ex As Exception
            strResultat = uGlobal.TraiterErreur(ex.ToString)
        End Try

        uGlobal.AjouterUnLog(strResultat)
        If blnErreur Then
            uGlobal.AjouterUnRegistre("Impossible d'obtenir la liste de la clientèle GMF.", strResultat, True, IO.Path.GetFileName(chemin))
        Else
            uGlobal.AjouterUnRegistre("Liste de la clientèle GMF obtenue avec succès.", chemin, False, IO.Path.GetFileName(chemin))
        End If

        If afficher Then
            MessageBox.Show(strResultat, "ZalveLio", MessageBoxButtons.OK, If(blnErreur, MessageBoxIcon.Error, MessageBoxIcon.Information))
        End If
    End Sub

End Class

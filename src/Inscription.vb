' Loads the insured person's identifiers from an XML request file and performs enrolment,
' confirmation and cancellation for it through the InscrPersAssuGmf web service proxy. The
' constructor validates configuration and the file, then LireFichierXML fills fNam, fPrenom and
' fNamParent. The public dispatchers choose the variant keyed by fNam when it is set, otherwise
' the one keyed by first name and parent identifier. Each service call logs through uGlobal,
' records a registry entry tagged with the file name, and turns error replies and exceptions into
' a False result. Enrolment may append answers to the XML file on disk and resend it.
Imports ZalveLio.WebServiceRAMQ_Insc

Public Class Inscription

    ''' <summary>
    ''' Path of the XML request. It is read at construction and rewritten in place when a question
    ''' is answered, and its file name tags every registry entry.
    ''' </summary>
    Private fPath As String
    ''' <summary>
    ''' Where the first attachment of the enrolment response is saved. It is built by plain
    ''' concatenation, so for an fPath ending in request.xml it is PathMedisoft &amp;
    ''' "GMF\PDF\request.pdf"; PathMedisoft must therefore end with a separator.
    ''' </summary>
    Private fPathPDF As String
    ''' <summary>
    ''' This field and the next two stay Nothing when absent from the file. VB's = and &lt;&gt;
    ''' treat Nothing as equal to String.Empty, so the dispatchers see them as empty.
    ''' </summary>
    Private fNam As String
    Private fNamParent As String
    Private fPrenom As String
    ''' <summary>
    ''' Supplies credentials, the GMF number, the user identifier and the configured question
    ''' answers to every service call.
    ''' </summary>
    Private fConfig As New Configuration

    ''' <summary>
    ''' Reads only the first pers_assu element: its nam and pre attributes, matched by exact
    ''' case-sensitive name, go to fNam and fPrenom, and a missing attribute leaves its field
    ''' unchanged. The file must contain a pers_assu element, since Item(0) of an empty list is
    ''' Nothing and reading its Attributes then throws out of the constructor.
    ''' </summary>
    Private Sub LireFichierXML()

        If My.Computer.FileSystem.FileExists(fPath) Then
            Dim objDocument As New Xml.XmlDocument
            Dim objNodes As Xml.XmlNodeList
            objDocument.Load(fPath)
            objNodes = objDocument.GetElementsByTagName("pers_assu")

            For i As Integer = 0 To objNodes.Item(0).Attributes.Count - 1
                If objNodes.Item(0).Attributes(i).Name = "nam" Then fNam = objNodes.Item(0).Attributes(i).Value
                If objNodes.Item(0).Attributes(i).Name = "pre" Then fPrenom = objNodes.Item(0).Attributes(i).Value
            Next

            ' InnerXml keeps any markup or escaped characters inside nam_paren as written. Zero or
            ' several nam_paren elements leave fNamParent unset.
            objNodes = objDocument.GetElementsByTagName("nam_paren")
            If objNodes.Count = 1 Then fNamParent = objNodes.Item(0).InnerXml
        End If

    End Sub

    ''' <summary>
    ''' Builds fPathPDF first, then throws when any of the three credential settings is empty or the
    ''' file is absent. The identifiers are read only after both checks pass.
    ''' </summary>
    Public Sub New(ByVal unPath As String)

        Dim objConfig As New Configuration
        fPath = unPath
        fPathPDF = objConfig.PathMedisoft & "GMF\PDF\" & IO.Path.GetFileNameWithoutExtension(fPath) & ".pdf"

        ' These checks use a separate local Configuration rather than fConfig, so they rely on
        ' both instances reporting the same settings. Or evaluates all three tests.
        If objConfig.IDMachine = String.Empty Or objConfig.PWMachine = String.Empty Or objConfig.IdentifiantUtilisateur = String.Empty Then
            Throw New Exception("Il manque des configurations pour pouvoir communiquer avec la RAMQ")
        End If

        If Not System.IO.File.Exists(unPath) Then Throw New Exception("Le fichier XML est manquant.")

        LireFichierXML()

    End Sub

    ''' <summary>
    ''' True only when the reply parses as XML with exactly one IDENTIFIANT element whose
    ''' upper-cased text is QUESTION, so "Question" also matches. A reply that is not well-formed
    ''' XML makes the InnerXml assignment throw; InscrireLePatient calls this inside its Try, so
    ''' that becomes a recorded failure.
    ''' </summary>
    Private Function CestUneQuestion(ByVal LeMessage As String) As Boolean

        Dim doc As New Xml.XmlDocument
        Dim objXMLListe As Xml.XmlNodeList

        doc.InnerXml = LeMessage
        objXMLListe = doc.GetElementsByTagName("IDENTIFIANT")

        If objXMLListe.Count = 1 Then
            Return UCase(objXMLListe.Item(0).InnerXml) = "QUESTION"
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' fNam wins when it is set, even if the child pair is also present. With no fNam and either
    ''' fPrenom or fNamParent empty, no branch returns and VB yields the default False.
    ''' </summary>
    Public Function AnnulerInscriptionPatient() As Boolean

        If fNam <> String.Empty Then
            Return AnnulerInscriptionAvecNAM()
        ElseIf fNam = String.Empty And fPrenom <> String.Empty And fNamParent <> String.Empty Then
            Return AnnulerInscriptionSansNAM()
        Else

        End If

    End Function

    ''' <summary>
    ''' Cancels by the child's first name and the parent identifier. After the call an empty
    ''' strMsgRetour means success; any other text is an error reply, formatted by TraiterErreurXML
    ''' for both the registry and the log. Exceptions are recorded with their full text and leave
    ''' btValide False.
    ''' </summary>
    Private Function AnnulerInscriptionSansNAM() As Boolean

        Dim strMsgRetour As String = ""
        uGlobal.AjouterUnLog("Debut de la procédure AnnulerInscriptionSansNAM")

        Dim objServeurPriveNia As New InscrPersAssuGmf
        Dim btValide As Boolean = False

        Try
            objServeurPriveNia.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)
            objServeurPriveNia.AnnulerInscriptionPersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, fPrenom, fNamParent, strMsgRetour)


            If strMsgRetour <> String.Empty Then
                uGlobal.AjouterUnRegistre("Impossible d'annuler l'inscription de l'enfant : " & fNamParent, uGlobal.TraiterErreurXML(strMsgRetour), True, IO.Path.GetFileName(fPath))
                uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(strMsgRetour))
            Else
                uGlobal.AjouterUnLog("Annulation de l'inscription de l'enfant fait avec succès : " & fNamParent)
                uGlobal.AjouterUnRegistre("Annulation de l'inscription de l'enfant fait avec succès.", fNamParent, False, IO.Path.GetFileName(fPath))
                btValide = True
            End If
        Catch ex As Exception
            uGlobal.AjouterUnRegistre("Impossible d'annuler l'inscription de l'enfant : " & fNamParent, uGlobal.TraiterErreur(ex.ToString), True, IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try

        Return btValide

    End Function

    ''' <summary>
    ''' Cancellation keyed by fNam alone, with the same reply handling as AnnulerInscriptionSansNAM:
    ''' success only when strMsgRetour stays empty.
    ''' </summary>
    Private Function AnnulerInscriptionAvecNAM() As Boolean

        Dim strMsgRetour As String = ""
        uGlobal.AjouterUnLog("Debut de la procédure AnnulerInscriptionAvecNAM")

        Dim objServeurPriveNia As New InscrPersAssuGmf
        Dim btValide As Boolean = False

        Try
            objServeurPriveNia.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)
            objServeurPriveNia.AnnulerInscriptionPersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, fNam, strMsgRetour)


            If strMsgRetour <> String.Empty Then
                uGlobal.AjouterUnRegistre("Impossible d'annuler l'inscription du patient : " & fNam, uGlobal.TraiterErreurXML(strMsgRetour), True, IO.Path.GetFileName(fPath))
                uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(strMsgRetour))
            Else
                uGlobal.AjouterUnLog("Annulation de l'inscription du patient fait avec succès : " & fNam)
                uGlobal.AjouterUnRegistre("Annulation de l'inscription du patient fait avec succès.", fNam, False, IO.Path.GetFileName(fPath))
                btValide = True
            End If
        Catch ex As Exception
            uGlobal.AjouterUnRegistre("Impossible d'annuler l'inscription du patient : " & fNam, uGlobal.TraiterErreur(ex.ToString), True, IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try

        Return btValide

    End Function

    ''' <summary>
    ''' Confirmation keyed by fNam. InscrireLePatient logs GM-0012 as an enrolment still awaiting
    ''' confirmation, and this is the matching request by fNam. Empty reply text is success;
    ''' anything else is recorded as an error.
    ''' </summary>
    Private Function ConfirmerInscriptionAvecNAM() As Boolean

        Dim strMsgRetour As String = ""
        uGlobal.AjouterUnLog("Debut de la procédure ConfirmerInscriptionAvecNAM")

        Dim objServeurPriveNia As New InscrPersAssuGmf
        Dim btValide As Boolean = False

        Try
            objServeurPriveNia.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)
            objServeurPriveNia.ConfirmerInscriptionPersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, fNam, strMsgRetour)

            If strMsgRetour <> String.Empty Then
                uGlobal.AjouterUnRegistre("Impossible de confirmer l'inscription du patient : " & fNam, uGlobal.TraiterErreurXML(strMsgRetour), True, IO.Path.GetFileName(fPath))
                uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(strMsgRetour))
            Else
                uGlobal.AjouterUnLog("Confirmation de l'inscription du patient fait avec succès : " & fNam)
                uGlobal.AjouterUnRegistre("Confirmation de l'inscription du patient fait avec succès.", fNam, False, IO.Path.GetFileName(fPath))
                btValide = True
            End If
        Catch ex As Exception
            uGlobal.AjouterUnRegistre("Impossible de confirmer l'inscription du patient : " & fNam, uGlobal.TraiterErreur(ex.ToString), True, IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try

        Return btValide

    End Function

    ''' <summary>
    ''' Confirmation keyed by the child's first name and the parent identifier, with the same
    ''' empty-reply success rule.
    ''' </summary>
    Private Function ConfirmerInscriptionSansNAM() As Boolean

        Dim strMsgRetour As String = ""
        uGlobal.AjouterUnLog("Debut de la procédure ConfirmerInscriptionSansNAM")

        Dim objServeurPriveNia As New InscrPersAssuGmf
        Dim btValide As Boolean = False

        Try
            objServeurPriveNia.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)
            objServeurPriveNia.ConfirmerInscriptionPersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, fPrenom, fNamParent, strMsgRetour)

            If strMsgRetour <> String.Empty Then
                uGlobal.AjouterUnRegistre("Impossible de confirmer l'inscription de l'enfant : " & fNamParent, uGlobal.TraiterErreurXML(strMsgRetour), True, IO.Path.GetFileName(fPath))
                uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(strMsgRetour))
            Else
                uGlobal.AjouterUnLog("Confirmation de l'inscription de l'enfant fait avec succès : " & fNamParent)
                uGlobal.AjouterUnRegistre("Confirmation de l'inscription de l'enfant fait avec succès.", fNamParent, False, IO.Path.GetFileName(fPath))
                btValide = True
            End If
        Catch ex As Exception
            uGlobal.AjouterUnRegistre("Impossible de confirmer l'inscription de l'enfant : " & fNamParent, uGlobal.TraiterErreur(ex.ToString), True, IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try

        Return btValide

    End Function

    ''' <summary>
    ''' Same dispatch as AnnulerInscriptionPatient: fNam first, then the child pair when both are
    ''' non-empty, otherwise the implicit False.
    ''' </summary>
    Public Function ConfirmerInscription() As Boolean

        If fNam <> String.Empty Then
            Return ConfirmerInscriptionAvecNAM()
        ElseIf fNam = String.Empty And fPrenom <> String.Empty And fNamParent <> String.Empty Then
            Return ConfirmerInscriptionSansNAM()
        Else

        End If

    End Function

    ''' <summary>
    ''' Appends a rep answer for the question code found in the reply. Codes are tested in order and
    ''' the last match wins, so a reply naming both GM-0006 and GM-0058 is answered for GM-0058
    ''' only. Nothing is written, and False returned, when no code matches or its configured answer
    ''' is empty. Here rep goes directly under the root element; Modification puts it under the
    ''' root's single child instead.
    ''' </summary>
    Public Function AjouterLaQuestionAuFichier(ByVal strRetourMessageErreur As String) As Boolean

        Dim strNumQuestion As String = ""
        Dim strRepondreQuestion As String = ""

        ' UCase makes the search case-insensitive, so "gm-0042" in the reply still matches.
        If UCase(strRetourMessageErreur).Contains("GM-0006") Then
            strNumQuestion = "GM-0006"
            strRepondreQuestion = fConfig.GM0006
        End If

        If UCase(strRetourMessageErreur).Contains("GM-0042") Then
            strNumQuestion = "GM-0042"
            strRepondreQuestion = fConfig.GM0042
        End If

        If UCase(strRetourMessageErreur).Contains("GM-0057") Then
            strNumQuestion = "GM-0057"
            strRepondreQuestion = fConfig.GM0057
        End If

        If UCase(strRetourMessageErreur).Contains("GM-0058") Then
            strNumQuestion = "GM-0058"
            strRepondreQuestion = fConfig.GM0058
        End If

        If strNumQuestion <> String.Empty And strRepondreQuestion <> String.Empty Then

            Dim objFichierXML As New Xml.XmlDocument
            Dim objEnfant As Xml.XmlElement
            Dim objparent As Xml.XmlNode

            ' The file is reloaded from disk each time, so rep elements from earlier rounds are
            ' kept and one more is added per answered question. Save overwrites fPath, and the
            ' resent attachment then carries that file.
            objFichierXML.Load(fPath)
            objparent = objFichierXML.DocumentElement
            objEnfant = objFichierXML.CreateElement("rep")
            objEnfant.SetAttribute("no_quest_refre", strNumQuestion)
            objEnfant.SetAttribute("txt_rep", strRepondreQuestion)
            objparent.AppendChild(objEnfant)
            objFichierXML.Save(fPath)
            uGlobal.AjouterUnLog("Ajout de la réponse : " & strRepondreQuestion & " à la question : " & strNumQuestion)
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Sends the whole XML file as a DIME attachment. A question reply is answered from
    ''' configuration and the request is sent again by calling this method, whose result becomes
    ''' this call's result; a question that the configuration cannot answer fails. GM-0012 counts as
    ''' success: the patient is already enrolled and only awaits confirmation. On success the first
    ''' response attachment is saved as the PDF.
    ''' </summary>
    Public Function InscrireLePatient() As Boolean

        Dim strMsgRetour As String = ""
        uGlobal.AjouterUnLog("Debut de la procédure InscrireLePatient")

        Dim objServeurPriveNia As New InscrPersAssuGmf
        objServeurPriveNia.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)

        Dim btValide As Boolean = False
        Try
            ' Built from fPath, so the attachment carries the file as currently saved, including
            ' any rep elements just appended. The content type declares UTF-16.
            Dim attachement = New Microsoft.Web.Services.Dime.DimeAttachment("text/xml; charset=utf-16", Microsoft.Web.Services.Dime.TypeFormatEnum.MediaType, fPath)
            Dim context = objServeurPriveNia.RequestSoapContext
            context.Attachments.Clear()
            context.Attachments.Add(attachement)

            ' Unlike the other operations, only the user identifier is passed; the person's data
            ' travels in the attachment.
            objServeurPriveNia.InscrirePersAssuGmf(fConfig.IdentifiantUtilisateur, strMsgRetour)

            If strMsgRetour <> String.Empty Then

                ' AndAlso edits the file only for question replies. A question whose code has no
                ' configured answer makes AjouterLaQuestionAuFichier return False, so it falls
                ' through to the GM-0012 test and then to the error branch.
                If CestUneQuestion(strMsgRetour) AndAlso AjouterLaQuestionAuFichier(strMsgRetour) Then
                    uGlobal.AjouterUnLog("La RAMQ demande une question")

                    ' Each round uses a new proxy and attachment. The innermost result, success or
                    ' failure, becomes the value returned at every level.
                    btValide = InscrireLePatient()
                ElseIf UCase(strMsgRetour).Contains("GM-0012") Then
                    uGlobal.AjouterUnLog("Le patient est déjà inscrit, il manque la confirmation : Erreur GM-0012")
                    btValide = True
                Else
                    uGlobal.AjouterUnRegistre("Impossible d'inscrire le patient : " & fPath, uGlobal.TraiterErreurXML(strMsgRetour), True, IO.Path.GetFileName(fPath))
                    uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(strMsgRetour))
                End If
            Else
                uGlobal.AjouterUnLog("Inscription du patient fait avec succès : " & fPath)
                ' Only the first response attachment is written to fPathPDF. Without one,
                ' enrolment still returns True, but the registry entry carries the True flag that
                ' the failure entries also use.
                If objServeurPriveNia.ResponseSoapContext.Attachments.Count > 0 Then

                    uGlobal.EnregistrerFichierAttache(objServeurPriveNia.ResponseSoapContext.Attachments.Item(0).Stream, fPathPDF)
                    uGlobal.AjouterUnRegistre("Inscription du patient fait avec succès.", fPath, False, System.IO.Path.GetFileName(fPath))
                    btValide = True
                Else
                    uGlobal.AjouterUnRegistre("Inscription du patient fait avec succès, cependant le formulaire PDF n'est pas disponible.", fPath, True, System.IO.Path.GetFileName(fPath))
                    btValide = True
                End If
            End If

        Catch ex As Exception
            ' Failures from building the attachment, the call, parsing the reply, editing the file
            ' or saving the PDF end here with False. A nested retry catches its own exceptions, so
            ' they arrive only as its False result.
            uGlobal.AjouterUnRegistre("Impossible d'inscrire le patient : " & fPath, uGlobal.TraiterErreur(ex.ToString), True, IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try

        Return btValide

    End Function


End Class

' Sends a change to an existing enrolment by attaching the XML request file to the
' InscrPersAssuGmf service, together with a change type derived from the file's content. The
' identifiers come from the caller, not the file. The two-argument constructor keys the instance
' by fNAM, the three-argument one by parent identifier and child's first name, and each throws
' when configuration, the file or its own keys are missing. ModifierInscription derives the type,
' returns False when none is found, and otherwise calls the matching variant. The variants answer
' question replies by adding a rep element to the file and resending, and turn errors into False.
Imports ZalveLio.WebServiceRAMQ_Insc

Public Class Modification

    Private fPath As String
    Private fNAM As String
    ''' <summary>
    ''' Initialised with the field, before the constructor body runs, so the constructors'
    ''' credential checks read it directly.
    ''' </summary>
    Private fConfig As New Configuration
    ''' <summary>
    ''' Set, along with fPrenom, only by the three-argument constructor; in the other form both
    ''' remain Nothing.
    ''' </summary>
    Private fNamParent As String
    Private fPrenom As String

    ''' <summary>
    ''' Keys the instance by NAM. A Nothing NAM also throws, since VB's = treats Nothing as
    ''' String.Empty. Whenever a change type is found, ModifierInscription routes this form to
    ''' ModifierInscriptionAvecNAM.
    ''' </summary>
    Public Sub New(ByVal unPath As String, ByVal NAM As String)

        fPath = unPath
        fNAM = NAM

        If fConfig.IDMachine = String.Empty Or fConfig.PWMachine = String.Empty Or fConfig.IdentifiantUtilisateur = String.Empty Then
            Throw New Exception("Il manque des configurations pour pouvoir communiquer avec la RAMQ")
        End If

        If Not System.IO.File.Exists(unPath) Then Throw New Exception("Le fichier XML est manquant.")

        If NAM = String.Empty Then Throw New Exception("NAM manquant")


    End Sub

    ''' <summary>
    ''' Keys the instance by parent identifier and child's first name, and both are required. fNAM
    ''' stays Nothing, which compares equal to String.Empty, so ModifierInscription takes the child
    ''' branch.
    ''' </summary>
    Public Sub New(ByVal unPath As String, ByVal NAMParent As String, ByVal Prenom As String)

        fPath = unPath
        fNamParent = NAMParent
        fPrenom = Prenom

        If fConfig.IDMachine = String.Empty Or fConfig.PWMachine = String.Empty Or fConfig.IdentifiantUtilisateur = String.Empty Then
            Throw New Exception("Il manque des configurations pour pouvoir communiquer avec la RAMQ")
        End If

        If Not System.IO.File.Exists(unPath) Then Throw New Exception("Le fichier XML est manquant.")

        If NAMParent = String.Empty Then Throw New Exception("NAM du parent manquant")

        If Prenom = String.Empty Then Throw New Exception("Prenom de l'enfant manquant")

    End Sub

    ''' <summary>
    ''' Upper-cases the whole serialized document and returns the code for the first name found in a
    ''' fixed order, so element names, attribute names and text all count, in any case. A file
    ''' containing both pers_repre and con_inscr yields "3". Returns "" when the file is missing or
    ''' no name appears; the only results are "2" to "7" and "".
    ''' </summary>
    Private Function AvoirTypeChangement() As String

        Dim strContenuFC As String

        If My.Computer.FileSystem.FileExists(fPath) Then

            Dim objDocument As New Xml.XmlDocument
            objDocument.Load(fPath)

            strContenuFC = UCase(objDocument.OuterXml)

            If strContenuFC.Contains("PERS_ASSU_INSCT") Then Return "2"
            If strContenuFC.Contains("PERS_REPRE") Then Return "3"
            If strContenuFC.Contains("CON_INSCR") Then Return "4"
            If strContenuFC.Contains("NO_ACTL_ETAB") Then Return "5"
            If strContenuFC.Contains("DISP_RESID") Then Return "6"
            If strContenuFC.Contains("DAT_PRIS_EFET_INSCR") Then Return "7"

        End If

        Return ""

    End Function

    ''' <summary>
    ''' Same test as Inscription.CestUneQuestion: exactly one IDENTIFIANT whose upper-cased text is
    ''' QUESTION. Malformed reply XML throws here and is caught by the calling variant's Try, which
    ''' records it as a failure.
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
    ''' The type is computed once here and passed down, so retries after an answered question reuse
    ''' it. It is logged before the test, so an empty type logs as blank. With a type but neither
    ''' key set, no branch returns and VB yields False.
    ''' </summary>
    Public Function ModifierInscription() As Boolean

        Dim strTypeChangement As String = AvoirTypeChangement()
        uGlobal.AjouterUnLog("Type de changement : " & strTypeChangement)

        If strTypeChangement <> "" Then

            If fNAM <> String.Empty Then

                Return ModifierInscriptionAvecNAM(strTypeChangement)

            ElseIf fNAM = String.Empty And fPrenom <> String.Empty And fNamParent <> String.Empty Then

                Return ModifierInscriptionSansNAM(strTypeChangement)

            Else

            End If

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sends the file as a DIME attachment along with the change type; a question reply is answered
    ''' and the call repeated, as in Inscription; one that cannot be answered fails. No GM-0012 case
    ''' and no PDF are handled here.
    ''' </summary>
    Private Function ModifierInscriptionSansNAM(ByVal TypeChangement As String) As Boolean

        Dim strMsgRetour As String = ""
        uGlobal.AjouterUnLog("Debut de la procédure ModifierInscriptionAvecNAM")

        Dim objServeurPriveNia As New InscrPersAssuGmf
        Dim btValide As Boolean = False

        Try
            objServeurPriveNia.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)

            Dim attachement = New Microsoft.Web.Services.Dime.DimeAttachment("text/xml; charset=utf-16", Microsoft.Web.Services.Dime.TypeFormatEnum.MediaType, fPath)
            Dim context = objServeurPriveNia.RequestSoapContext
            context.Attachments.Clear()
            context.Attachments.Add(attachement)

            ' Passes the child's first name, the parent identifier and the change type after the
            ' GMF number and user identifier. The file itself travels in the attachment.
            objServeurPriveNia.ModifierInscriptionPersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, fPrenom, fNamParent, TypeChangement, strMsgRetour)

            If strMsgRetour <> String.Empty Then

                If CestUneQuestion(strMsgRetour) AndAlso AjouterLaQuestionAuFichier(strMsgRetour) Then
                    uGlobal.AjouterUnLog("La RAMQ demande une question")
                    ' Retries with the same TypeChangement; AvoirTypeChangement is not rerun on
                    ' the file that now holds the answer.
                    btValide = ModifierInscriptionSansNAM(TypeChangement)
                Else
                    uGlobal.AjouterUnRegistre("Impossible de modifier l'inscription de l'enfant : " & fNamParent, uGlobal.TraiterErreurXML(strMsgRetour), True, IO.Path.GetFileName(fPath))
                    uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(strMsgRetour))
                End If
            Else
                uGlobal.AjouterUnRegistre("Modification de l'inscription de l'enfant fait avec succès.", fNamParent, False, IO.Path.GetFileName(fPath))
                uGlobal.AjouterUnLog("Modification de l'inscription de l'enfant fait avec succès : " & fNamParent)
                btValide = True
            End If
        Catch ex As Exception
            uGlobal.AjouterUnRegistre("Impossible de modifier l'inscription du patient : " & fNamParent, uGlobal.TraiterErreur(ex.ToString), True, System.IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try
        Return btValide

    End Function

    ''' <summary>
    ''' Same question matching as Inscription, last matching code wins, but rep is appended to the
    ''' root's only child node, not the root itself. True when the answer was written.
    ''' </summary>
    Public Function AjouterLaQuestionAuFichier(ByVal strRetourMessageErreur As String) As Boolean

        Dim strNumQuestion As String = ""
        Dim strRepondreQuestion As String = ""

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
            Dim objfile As Xml.XmlNode

            ' The file is reloaded and saved in place each round, so answers from earlier rounds
            ' accumulate before the resend reads the file.
            objFichierXML.Load(fPath)
            objparent = objFichierXML.DocumentElement

            ' ChildNodes counts every node kind, so a comment or any second node beside the single
            ' element makes the count differ from 1. The answer is then not written, and the
            ' caller records the question as an error.
            If objparent.ChildNodes.Count = 1 Then
                objfile = objparent.ChildNodes(0)
                objEnfant = objFichierXML.CreateElement("rep")
                objEnfant.SetAttribute("no_quest_refre", strNumQuestion)
                objEnfant.SetAttribute("txt_rep", strRepondreQuestion)
                objfile.AppendChild(objEnfant)
                objFichierXML.Save(fPath)
                uGlobal.AjouterUnLog("Ajout de la réponse : " & strRepondreQuestion & " à la question : " & strNumQuestion)
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Keyed by fNAM: attaches the file, sends the change type, and treats an empty reply as
    ''' success. Question replies are answered through AjouterLaQuestionAuFichier and the call is
    ''' repeated with the same type; other replies and exceptions are recorded and give False.
    ''' </summary>
    Private Function ModifierInscriptionAvecNAM(ByVal TypeChangement As String) As Boolean

        Dim strMsgRetour As String = ""
        uGlobal.AjouterUnLog("Debut de la procédure ModifierInscriptionAvecNAM")

        Dim objServeurPriveNia As New InscrPersAssuGmf
        Dim btValide As Boolean = False

        Try
            objServeurPriveNia.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)

            ' Built from fPath after any answer was saved, so the retried request carries the
            ' updated file. Clearing first leaves it as the only attachment.
            Dim attachement = New Microsoft.Web.Services.Dime.DimeAttachment("text/xml; charset=utf-16", Microsoft.Web.Services.Dime.TypeFormatEnum.MediaType, fPath)
            Dim context = objServeurPriveNia.RequestSoapContext
            context.Attachments.Clear()
            context.Attachments.Add(attachement)

            objServeurPriveNia.ModifierInscriptionPersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, fNAM, TypeChangement, strMsgRetour)

            If strMsgRetour <> String.Empty Then

                If CestUneQuestion(strMsgRetour) AndAlso AjouterLaQuestionAuFichier(strMsgRetour) Then
                    uGlobal.AjouterUnLog("La RAMQ demande une question")
                    btValide = ModifierInscriptionAvecNAM(TypeChangement)
                Else
                    uGlobal.AjouterUnRegistre("Impossible de modifier l'inscription du patient : " & fNAM, uGlobal.TraiterErreurXML(strMsgRetour), True, IO.Path.GetFileName(fPath))
                    uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(strMsgRetour))
                End If
            Else
                uGlobal.AjouterUnRegistre("Modification de l'inscription du patient fait avec succès.", fNAM, False, IO.Path.GetFileName(fPath))
                uGlobal.AjouterUnLog("Modification de l'inscription du patient fait avec succès : " & fNAM)
                btValide = True
            End If
        Catch ex As Exception
            uGlobal.AjouterUnRegistre("Impossible de modifier l'inscription du patient : " & fNAM, uGlobal.TraiterErreur(ex.ToString), True, System.IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try
        Return btValide

    End Function


End Class

' Deregisters one patient through the registration web service, using a request read from an XML
' file whose path is given to the constructor. The constructor loads the settings and the request
' fields, then throws if the reason, the connection settings, the date or the identifiers fail its
' checks. DesinscrireUnPatient picks one of two calls to DesinscrirePersAssuGmf, by the patient's
' own number or by first name plus the parent's number, and each outcome is logged and recorded
' through uGlobal.
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Xml

Public Class Desinscription
    Dim fPath As String
    Dim fNam As String
    Dim fPrenom As String
    Dim fNamParent As String
    Dim fRaison As String
    Dim fDate As String
    ''' <summary>
    ''' Supplies the credentials and the two identifiers sent with every call.
    ''' </summary>
    Dim fConfig As Configuration

    ''' <summary>
    ''' If the file does not exist, all five fields stay Nothing, which VB string comparison treats
    ''' as equal to an empty string in the constructor's checks.
    ''' </summary>
    Private Sub LireFichierXML()
        If My.Computer.FileSystem.FileExists(fPath) Then
            Dim xmlFichier As New XmlDocument()
            xmlFichier.Load(fPath)
            Dim xmlNL As XmlNodeList

            xmlNL = xmlFichier.GetElementsByTagName("NAM")
            fNam = xmlNL.Item(0).InnerXml

            xmlNL = xmlFichier.GetElementsByTagName("PRENOM")
            fPrenom = xmlNL.Item(0).InnerXml

            xmlNL = xmlFichier.GetElementsByTagName("NAMPARENT")
            fNamParent = xmlNL.Item(0).InnerXml

            xmlNL = xmlFichier.GetElementsByTagName("RAISON")
            fRaison = xmlNL.Item(0).InnerXml

            xmlNL = xmlFichier.GetElementsByTagName("DATE")
            fDate = xmlNL.Item(0).InnerXml
        End If
    End Sub

    Public Sub New(ByVal unPath As String)
        fConfig = New Configuration
        fPath = unPath
        Me.LireFichierXML()

        ' Only the reason codes 6, 7, 8 and 12 pass; the match is on exact text, so "06" is
        ' rejected.
        If fRaison <> "6" And fRaison <> "7" And fRaison <> "8" And fRaison <> "12" Then
            Throw New System.Exception("La raison de la désinscription est invalide")
        End If

        ' Unlike ManqueInfo, Path is not required here.
        If fConfig.IDMachine = String.Empty Or fConfig.PWMachine = String.Empty Or fConfig.NumeroGMF = String.Empty Or fConfig.IdentifiantUtilisateur = String.Empty Then
            Throw New System.Exception("Il manque des configurations pour pouvoir communiquer avec la RAMQ")
        End If

        If fDate = String.Empty Then
            Throw New System.Exception("La date de désinscription est obligatoire")
        End If

        ' IsDate accepts text convertible to a date under the current culture, while the text
        ' itself is sent unchanged.
        If Not IsDate(fDate) Then
            Throw New System.Exception("La date n'est pas valide")
        End If

        ' Needs either the patient's number or both the parent's number and the first name.
        ' Example: NAM empty with NAMPARENT and PRENOM filled passes; NAM and PRENOM both empty
        ' throws.
        If fNam = String.Empty And (fNamParent = String.Empty Or fPrenom = String.Empty) Then
            Throw New System.Exception("Le nam du patient ou du parent est manquant")
        End If

        If Not File.Exists(unPath) Then
            Throw New System.Exception("Le fichier XML est manquant.")
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the service leaves no error text; a returned error or an exception
    ''' gives False, after being logged and recorded with the error flag True.
    ''' </summary>
    Private Function DesinscrirePatientAvecNAM() As Boolean
        uGlobal.AjouterUnLog("Debut de la procédure DesinscrirePatientAvecNAM")

        Dim ErreurXML As String = ""
        Dim webService As New WebServiceRAMQ_Insc.InscrPersAssuGmf()
        ' Built from the configured machine ID and password, again for each call.
        webService.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)
        Dim blnReponse As Boolean = False

        Try
            webService.DesinscrirePersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, fNam, fRaison, fDate, ErreurXML)
            If ErreurXML <> String.Empty Then
                uGlobal.AjouterUnRegistre("Impossible de désinscrire le patient : " & fNam, uGlobal.TraiterErreurXML(ErreurXML), True, System.IO.Path.GetFileName(fPath))
                uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(ErreurXML))
            Else
                uGlobal.AjouterUnLog("Désinscription du patient fait avec succès : " & fNam)
                uGlobal.AjouterUnRegistre("Désinscription du patient fait avec succès.", fNam, False, System.IO.Path.GetFileName(fPath))
                blnReponse = True
            End If
        Catch ex As Exception
            uGlobal.AjouterUnRegistre("Impossible de désinscrire le patient : " & fNam, uGlobal.TraiterErreur(ex.ToString), True, System.IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try

        Return blnReponse
    End Function

    Private Function DesinscrireEnfantSansNAM() As Boolean
        uGlobal.AjouterUnLog("Debut de la procédure DesinscrireEnfantSansNAM")

        Dim ErreurXML As String = ""
        Dim webService As New WebServiceRAMQ_Insc.InscrPersAssuGmf()
        webService.Credentials = New System.Net.NetworkCredential(fConfig.IDMachine, fConfig.PWMachine)
        Dim blnReponse As Boolean = False

        Try
            ' This overload sends the first name and the parent's number instead of the patient's
            ' number.
            webService.DesinscrirePersAssuGmf(fConfig.NumeroGMF, fConfig.IdentifiantUtilisateur, fPrenom, fNamParent, fRaison, fDate, ErreurXML)
            If ErreurXML <> String.Empty Then
                uGlobal.AjouterUnRegistre("Impossible de désinscrire l'enfant : " & fNam, uGlobal.TraiterErreurXML(ErreurXML), True, System.IO.Path.GetFileName(fPath))
                uGlobal.AjouterUnLog(uGlobal.TraiterErreurXML(ErreurXML))
            Else
                uGlobal.AjouterUnLog("Désinscription de l'enfant fait avec succès : " & fNam)
                uGlobal.AjouterUnRegistre("Désinscription de l'enfant fait avec succès.", fNam, False, System.IO.Path.GetFileName(fPath))
                blnReponse = True
            End If

        Catch ex As Exception
            uGlobal.AjouterUnRegistre("Impossible de désinscrire l'enfant : " & fNam, uGlobal.TraiterErreur(ex.ToString), True, System.IO.Path.GetFileName(fPath))
            uGlobal.AjouterUnLog(uGlobal.TraiterErreur(ex.ToString))
        End Try

        Return blnReponse
    End Function

    ''' <summary>
    ''' Takes the patient call only when NAM is set and the parent number or first name is empty.
    ''' Example: NAM set and NAMPARENT empty goes to the patient call; NAM, NAMPARENT and PRENOM all
    ''' set goes to the child call, as does an empty NAM.
    ''' </summary>
    Public Function DesinscrireUnPatient() As Boolean
        'Is Patient
        If fNam <> "" And (fNamParent = "" Or fPrenom = "") Then
            Return DesinscrirePatientAvecNAM()
        Else
            Return DesinscrireEnfantSansNAM()
        End If
    End Function

End Class

' Stand-in for RAMQ's two web services, which can't be reached here: enrolment of insured persons
' in a GMF (/InscrPersAssu.asmx, HTTP Basic with the machine's ID and password) and the machine
' password (/ChangMotpsIdMachin.asmx). SOAP 1.1 document/literal, DIME for attachments. It knows
' one machine, keeps its state in memory and prints one line per call.
' Start: mono ServeurRAMQ.exe <port> <IDMachine> <motDePasse>
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports Microsoft.Web.Services.Dime

Module ServeurRAMQ

    Const NsSoap As String = "http://schemas.xmlsoap.org/soap/envelope/"

    ''' <summary>
    ''' An enrolled person (NoGmf set) or one waiting for confirmation (NoGmf Nothing).
    ''' </summary>
    Class Personne
        Public Nam As String
        Public NamParent As String
        Public Prenom As String
        Public Utilisateur As String
        Public NoGmf As String
        Public TypeChangement As String = ""
    End Class

    ReadOnly fPersonnes As New Dictionary(Of String, Personne)
    Dim fIdMachine As String
    Dim fMotPasse As String
    Dim fMotPassePropose As String

    Sub Main(ByVal args As String())
        fIdMachine = args(1)
        fMotPasse = args(2)
        Dim ecoute As New HttpListener
        ecoute.Prefixes.Add("http://localhost:" & args(0) & "/")
        ecoute.Start()
        Console.WriteLine("ServeurRAMQ : port " & args(0) & ", machine " & fIdMachine)
        Do
            Dim contexte As HttpListenerContext = ecoute.GetContext()
            Try
                Traiter(contexte)
            Catch ex As Exception
                Console.WriteLine("Requête refusée : " & ex.Message)
                contexte.Response.StatusCode = 500
            End Try
            contexte.Response.Close()
        Loop
    End Sub

    Sub Traiter(ByVal contexte As HttpListenerContext)
        Dim requete As HttpListenerRequest = contexte.Request
        Dim inscription As Boolean = requete.Url.AbsolutePath.EndsWith("/InscrPersAssu.asmx", StringComparison.OrdinalIgnoreCase)
        If Not inscription AndAlso Not requete.Url.AbsolutePath.EndsWith("/ChangMotpsIdMachin.asmx", StringComparison.OrdinalIgnoreCase) Then
            contexte.Response.StatusCode = 404
            Return
        End If
        If inscription AndAlso requete.Headers("Authorization") <> "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(fIdMachine & ":" & fMotPasse)) Then
            If requete.Headers("Authorization") IsNot Nothing Then Console.WriteLine("Accès refusé : machine ou mot de passe invalide")
            contexte.Response.StatusCode = 401
            contexte.Response.AddHeader("WWW-Authenticate", "Basic realm=""RAMQ""")
            Return
        End If

        Dim pieces As New List(Of DimeAttachment)
        Dim enveloppe As New XmlDocument
        If requete.ContentType.StartsWith("application/dime", StringComparison.OrdinalIgnoreCase) Then
            pieces = DimeMessage.Lire(requete.InputStream)
            enveloppe.Load(pieces(0).Stream)
            pieces.RemoveAt(0)
        Else
            enveloppe.Load(requete.InputStream)
        End If

        Dim operation As XmlElement = Nothing
        For Each noeud As XmlNode In enveloppe.GetElementsByTagName("Body", NsSoap)(0).ChildNodes
            If TypeOf noeud Is XmlElement Then operation = CType(noeud, XmlElement) : Exit For
        Next
        Dim p As New Dictionary(Of String, String)
        For Each parametre As XmlNode In operation.ChildNodes
            If TypeOf parametre Is XmlElement Then p(parametre.LocalName) = parametre.InnerText
        Next

        Dim sorties As New List(Of KeyValuePair(Of String, String))
        Dim piece As DimeAttachment = Nothing
        Dim message As String
        Dim sujet As String = Cle(Valeur(p, "_strNamPersAssu"), Valeur(p, "_strNamParent"), Valeur(p, "_strPrenomPersAssu"))
        Select Case operation.LocalName
            Case "InscrirePersAssuGmf"
                message = Inscrire(Valeur(p, "_strIdUtilisateur"), pieces, sujet, piece)
            Case "ConfirmerInscriptionPersAssuGmf", "ConfirmerInscriptionPersAssuGmfNouveauNe"
                Dim personne As Personne = Trouver(sujet, Valeur(p, "_strIdUtilisateur"), Nothing)
                message = If(personne Is Nothing, Erreur("GM-9004", "Aucune inscription en attente de confirmation pour cette personne."), "")
                If personne IsNot Nothing Then personne.NoGmf = Valeur(p, "_strNoGmf")
            Case "AnnulerInscriptionPersAssuGmf", "AnnulerInscriptionPersAssuGmfNouveauNe"
                Dim personne As Personne = Trouver(sujet, Valeur(p, "_strIdUtilisateur"), Nothing)
                message = If(personne Is Nothing, Erreur("GM-9004", "Aucune inscription en attente de confirmation pour cette personne."), "")
                If personne IsNot Nothing Then fPersonnes.Remove(sujet)
            Case "ModifierInscriptionPersAssuGmf", "ModifierInscriptionPersAssuGmfNouveauNe"
                Dim personne As Personne = Trouver(sujet, Nothing, Valeur(p, "_strNoGmf"))
                Dim type As Integer
                If personne Is Nothing Then
                    message = Erreur("GM-9004", "Cette personne n'est pas inscrite dans ce GMF.")
                ElseIf pieces.Count = 0 Or Not Integer.TryParse(Valeur(p, "_strTypChang"), type) OrElse type < 2 OrElse type > 7 Then
                    message = Erreur("GM-9005", "Le type de changement ou le fichier de modification est invalide.")
                Else
                    personne.TypeChangement = type.ToString
                    message = ""
                End If
            Case "DesinscrirePersAssuGmf", "DesinscrirePersAssuGmfNouveauNe"
                Dim personne As Personne = Trouver(sujet, Nothing, Valeur(p, "_strNoGmf"))
                message = If(personne Is Nothing, Erreur("GM-9004", "Cette personne n'est pas inscrite dans ce GMF."), "")
                If personne IsNot Nothing Then fPersonnes.Remove(sujet)
            Case "ObtenirListePersAssuGmf"
                sujet = "GMF " & Valeur(p, "_strNoGmf")
                piece = Liste(Valeur(p, "_strNoGmf"))
                message = ""
            Case "RenouvelerIdMachin"
                sujet = "machine " & Valeur(p, "_strIdMachin")
                message = MachineInvalide(p)
                Dim nouveau As String = ""
                If message = "" Then
                    nouveau = Guid.NewGuid().ToString("N").Substring(0, 12)
                    fMotPassePropose = nouveau
                End If
                sorties.Add(New KeyValuePair(Of String, String)("_strNouvMotps", nouveau))
            Case "ConfirmerRenouvIdMachin"
                sujet = "machine " & Valeur(p, "_strIdMachin")
                message = MachineInvalide(p)
                If message = "" AndAlso (fMotPassePropose Is Nothing OrElse Valeur(p, "_strNouvMotps") <> fMotPassePropose) Then
                    message = Erreur("GM-9006", "Le nouveau mot de passe n'est pas celui qui a été proposé.")
                End If
                If message = "" Then
                    fMotPasse = fMotPassePropose
                    fMotPassePropose = Nothing
                End If
            Case Else
                Throw New InvalidOperationException("Opération inconnue : " & operation.LocalName)
        End Select
        sorties.Add(New KeyValuePair(Of String, String)("_strMessage", message))
        Console.WriteLine(operation.LocalName & " " & sujet & " : " & If(message = "", "succès", message))
        Repondre(contexte.Response, operation, sorties, piece)
    End Sub

    Function Valeur(ByVal p As Dictionary(Of String, String), ByVal nom As String) As String
        Return If(p.ContainsKey(nom), p(nom).Trim(), "")
    End Function

    ''' <summary>
    ''' A person is known by a NAM, or, for a newborn, by the parent's NAM and the first name.
    ''' </summary>
    Function Cle(ByVal nam As String, ByVal namParent As String, ByVal prenom As String) As String
        If nam <> "" Then Return "NAM " & nam.ToUpper()
        Return "NAM du parent " & namParent.ToUpper() & ", prénom " & prenom.ToUpper()
    End Function

    ''' <summary>
    ''' The person under that key who waits for utilisateur (utilisateur given) or who is enrolled in
    ''' noGmf (noGmf given); Nothing otherwise.
    ''' </summary>
    Function Trouver(ByVal sujet As String, ByVal utilisateur As String, ByVal noGmf As String) As Personne
        If Not fPersonnes.ContainsKey(sujet) Then Return Nothing
        Dim personne As Personne = fPersonnes(sujet)
        If utilisateur IsNot Nothing AndAlso (personne.NoGmf IsNot Nothing OrElse personne.Utilisateur <> utilisateur) Then Return Nothing
        If noGmf IsNot Nothing AndAlso personne.NoGmf <> noGmf Then Return Nothing
        Return personne
    End Function

    Function Inscrire(ByVal utilisateur As String, ByVal pieces As List(Of DimeAttachment), ByRef sujet As String, ByRef piece As DimeAttachment) As String
        If pieces.Count = 0 Then Return Erreur("GM-9001", "Le fichier d'inscription est absent.")
        Dim fichier As New XmlDocument
        fichier.Load(pieces(0).Stream)
        Dim nouvelle As New Personne With {.Utilisateur = utilisateur, .Nam = "", .NamParent = "", .Prenom = ""}
        Dim persAssu As XmlElement = CType(fichier.GetElementsByTagName("pers_assu")(0), XmlElement)
        If persAssu IsNot Nothing Then
            nouvelle.Nam = persAssu.GetAttribute("nam").Trim()
            nouvelle.Prenom = persAssu.GetAttribute("pre").Trim()
        End If
        If fichier.GetElementsByTagName("nam_paren").Count > 0 Then nouvelle.NamParent = fichier.GetElementsByTagName("nam_paren")(0).InnerText.Trim()
        If nouvelle.Nam = "" AndAlso (nouvelle.Prenom = "" Or nouvelle.NamParent = "") Then
            Return Erreur("GM-9001", "Le NAM de la personne, ou le NAM du parent et le prénom, sont absents.")
        End If
        sujet = Cle(nouvelle.Nam, nouvelle.NamParent, nouvelle.Prenom)

        If fPersonnes.ContainsKey(sujet) Then
            Dim existante As Personne = fPersonnes(sujet)
            If existante.NoGmf Is Nothing AndAlso existante.Utilisateur = utilisateur Then
                Return Erreur("GM-0012", "Cette personne est déjà inscrite et attend la confirmation.")
            ElseIf existante.NoGmf IsNot Nothing AndAlso existante.Utilisateur = utilisateur Then
                Return Erreur("GM-9002", "Cette personne est déjà inscrite par ce médecin.")
            ElseIf existante.NoGmf IsNot Nothing Then
                Dim reponse As String = Nothing
                For Each rep As XmlElement In fichier.GetElementsByTagName("rep")
                    If rep.GetAttribute("no_quest_refre") = "GM-0042" Then reponse = rep.GetAttribute("txt_rep").ToUpper()
                Next
                If reponse Is Nothing Then
                    Return "<Retour><IDENTIFIANT>QUESTION</IDENTIFIANT><CODE>GM-0042</CODE><MESSAGE>Un autre médecin est le médecin de famille de cette personne. Poursuivre l'inscription ?</MESSAGE></Retour>"
                ElseIf reponse <> "OUI" Then
                    Return Erreur("GM-9003", "Inscription abandonnée : un autre médecin est le médecin de famille de cette personne.")
                End If
            End If
        End If

        fPersonnes(sujet) = nouvelle
        piece = New DimeAttachment("application/pdf", TypeFormatEnum.MediaType, New MemoryStream(Formulaire(sujet, utilisateur)))
        Return ""
    End Function

    Function MachineInvalide(ByVal p As Dictionary(Of String, String)) As String
        If Valeur(p, "_strIdMachin") = fIdMachine AndAlso Valeur(p, "_strAncMotps") = fMotPasse Then Return ""
        Return Erreur("GM-9006", "L'identifiant machine ou le mot de passe est invalide.")
    End Function

    Function Erreur(ByVal code As String, ByVal texte As String) As String
        Dim retour As New XmlDocument
        retour.LoadXml("<Retour><IDENTIFIANT>ERREUR</IDENTIFIANT><CODE /><MESSAGE /></Retour>")
        retour.DocumentElement("CODE").InnerText = code
        retour.DocumentElement("MESSAGE").InnerText = texte
        Return retour.OuterXml
    End Function

    Function Liste(ByVal noGmf As String) As DimeAttachment
        Dim doc As New XmlDocument
        doc.AppendChild(doc.CreateElement("ListePersAssuGmf")).Attributes.Append(doc.CreateAttribute("no_gmf")).Value = noGmf
        For Each personne As Personne In fPersonnes.Values
            If personne.NoGmf = noGmf Then
                Dim element As XmlElement = doc.CreateElement("pers_assu")
                If personne.Nam <> "" Then
                    element.SetAttribute("nam", personne.Nam)
                Else
                    element.SetAttribute("nam_paren", personne.NamParent)
                    element.SetAttribute("pre", personne.Prenom)
                End If
                element.SetAttribute("id_utilisateur", personne.Utilisateur)
                element.SetAttribute("typ_chang", personne.TypeChangement)
                doc.DocumentElement.AppendChild(element)
            End If
        Next
        Dim flux As New MemoryStream
        doc.Save(flux)
        Return New DimeAttachment("text/xml", TypeFormatEnum.MediaType, flux)
    End Function

    ''' <summary>
    ''' A one-page PDF naming the person, the user and the date, in Helvetica with WinAnsi text.
    ''' </summary>
    Function Formulaire(ByVal sujet As String, ByVal utilisateur As String) As Byte()
        Dim latin As Encoding = Encoding.GetEncoding(1252)
        Dim lignes() As String = {"Formulaire d'inscription GMF", "Personne : " & sujet, "Utilisateur : " & utilisateur, "Date : " & Now.ToString("yyyy-MM-dd")}
        Dim texte As New StringBuilder("BT /F1 12 Tf 72 720 Td 16 TL")
        For Each ligne As String In lignes
            texte.Append(" (" & ligne.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*")
        Next
        texte.Append(" ET")
        Dim objets() As String = {
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
            "<< /Length " & latin.GetByteCount(texte.ToString()) & " >>" & vbLf & "stream" & vbLf & texte.ToString() & vbLf & "endstream"}
        Dim pdf As New MemoryStream
        Dim positions As New List(Of Long)
        Dim ecrire = Sub(s As String)
                         Dim octets As Byte() = latin.GetBytes(s)
                         pdf.Write(octets, 0, octets.Length)
                     End Sub
        ecrire("%PDF-1.4" & vbLf)
        For i As Integer = 0 To objets.Length - 1
            positions.Add(pdf.Length)
            ecrire((i + 1) & " 0 obj" & vbLf & objets(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref As Long = pdf.Length
        ecrire("xref" & vbLf & "0 " & (objets.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each position As Long In positions
            ecrire(position.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        ecrire("trailer" & vbLf & "<< /Size " & (objets.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return pdf.ToArray()
    End Function

    Sub Repondre(ByVal reponse As HttpListenerResponse, ByVal operation As XmlElement, ByVal sorties As List(Of KeyValuePair(Of String, String)), ByVal piece As DimeAttachment)
        Dim doc As New XmlDocument
        Dim corps As XmlElement = CType(doc.AppendChild(doc.CreateElement("soap", "Envelope", NsSoap)).AppendChild(doc.CreateElement("soap", "Body", NsSoap)), XmlElement)
        Dim resultat As XmlNode = corps.AppendChild(doc.CreateElement(operation.LocalName & "Response", operation.NamespaceURI))
        For Each sortie As KeyValuePair(Of String, String) In sorties
            resultat.AppendChild(doc.CreateElement(sortie.Key, operation.NamespaceURI)).InnerText = sortie.Value
        Next
        Dim enveloppe As New MemoryStream(Encoding.UTF8.GetBytes(doc.OuterXml))
        Dim message As New MemoryStream
        If piece Is Nothing Then
            reponse.ContentType = "text/xml; charset=utf-8"
            enveloppe.WriteTo(message)
        Else
            reponse.ContentType = "application/dime"
            DimeMessage.Ecrire(message, New DimeAttachment() {New DimeAttachment(DimeMessage.TypeEnveloppe, TypeFormatEnum.AbsoluteUri, enveloppe), piece})
        End If
        reponse.ContentLength64 = message.Length
        message.WriteTo(reponse.OutputStream)
    End Sub

End Module

Imports System.IO
Imports System.Xml

''' <summary>
''' Shared by every class that calls the RAMQ: the log (Log.txt) and the register of transactions
''' (Registre.xml, read by FormRegistre), both beside the executable, the readable text of a reply
''' or an exception, and the saving of an attachment.
''' </summary>
Public Module uGlobal

    Public Sub AjouterUnLog(ByVal message As String)
        File.AppendAllText(My.Application.Info.DirectoryPath & "\Log.txt", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Appends one Transaction: Date, Heure, Message, Description, Fichier, then Erreur, the order
    ''' in which FormRegistre shows them.
    ''' </summary>
    Public Sub AjouterUnRegistre(ByVal message As String, ByVal description As String, ByVal erreur As Boolean, ByVal nomFichier As String)
        Dim pathFichierXML As String = My.Application.Info.DirectoryPath & "\Registre.xml"
        Dim xmlDocument As New XmlDocument()

        If File.Exists(pathFichierXML) Then
            xmlDocument.Load(pathFichierXML)
        Else
            xmlDocument.AppendChild(xmlDocument.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
            xmlDocument.AppendChild(xmlDocument.CreateElement("Registre"))
        End If

        Dim xmlTransaction As XmlElement = xmlDocument.CreateElement("Transaction")
        Dim valeurs() As String = {Now.ToString("yyyy-MM-dd"), Now.ToString("HH:mm:ss"), message, description, nomFichier, erreur.ToString}
        Dim noms() As String = {"Date", "Heure", "Message", "Description", "Fichier", "Erreur"}
        For i As Integer = 0 To noms.Length - 1
            xmlTransaction.AppendChild(xmlDocument.CreateElement(noms(i))).InnerText = valeurs(i)
        Next
        xmlDocument.DocumentElement.AppendChild(xmlTransaction)
        xmlDocument.Save(pathFichierXML)
    End Sub

    ''' <summary>
    ''' A reply such as &lt;Retour&gt;&lt;IDENTIFIANT&gt;ERREUR&lt;/IDENTIFIANT&gt;&lt;CODE&gt;GM-0012&lt;/CODE&gt;&lt;MESSAGE&gt;...&lt;/MESSAGE&gt;&lt;/Retour&gt;
    ''' gives "GM-0012 : ...".
    ''' </summary>
    Public Function TraiterErreurXML(ByVal message As String) As String
        Dim doc As New XmlDocument
        doc.LoadXml(message)
        Return doc.GetElementsByTagName("CODE").Item(0).InnerText & " : " & doc.GetElementsByTagName("MESSAGE").Item(0).InnerText
    End Function

    ''' <summary>
    ''' The first line of ex.ToString: the exception's type and message, without the stack trace.
    ''' </summary>
    Public Function TraiterErreur(ByVal texte As String) As String
        Return texte.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)(0)
    End Function

    Public Sub EnregistrerFichierAttache(ByVal flux As Stream, ByVal chemin As String)
        Using fichier As New FileStream(chemin, FileMode.Create)
            flux.CopyTo(fichier)
        End Using
    End Sub

End Module

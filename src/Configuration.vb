' Keeps the program's settings in an XML file beside the executable and mirrors them in string
' fields. The constructor first makes sure the file exists, writing a default one if needed, then
' reads each setting by tag name into its field. Properties read and change only those fields, so
' nothing reaches the disk until EnregistreConfig loads the file again, writes the fields back
' into it and saves it. ManqueInfo tells callers whether a connection setting or the path is still
' empty.
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Xml
Public Class Configuration
    ''' <summary>
    ''' Built from the executable's folder, so creation, reading and saving all use one file there,
    ''' whatever the current directory is.
    ''' </summary>
    Dim pathFichierXML As String = My.Application.Info.DirectoryPath & "\ConfigGMF.xml"
    Dim fPWMachine As String = ""
    Dim fNumeroGMF As String = ""
    Dim fIDMachine As String = ""
    Dim fPath As String = ""
    Dim fIdentifiantUtilisateur As String = ""
    'Registres
    Dim fGM0006 As String = ""
    Dim fGM0042 As String = ""
    Dim fGM0057 As String = ""
    Dim fGM0058 As String = ""

    ''' <summary>
    ''' Creation must come before the reads: on a first run AvoirValeurConfig would otherwise find
    ''' no file and return an empty string for every key, Path included.
    ''' </summary>
    Sub New()
        If Not File.Exists(pathFichierXML) Then
            CreerFichierXML()
        End If

        ' Each call loads and parses the whole file again, so building one object reads it nine
        ' times.
        fPWMachine = AvoirValeurConfig("PWMachine")
        fIDMachine = AvoirValeurConfig("IDMachine")
        fNumeroGMF = AvoirValeurConfig("NumeroGMF")
        fIdentifiantUtilisateur = AvoirValeurConfig("IdentifiantUtilisateur")
        fPath = AvoirValeurConfig("Path")

        'Registres
        fGM0006 = AvoirValeurConfig("GM-0006")
        fGM0042 = AvoirValeurConfig("GM-0042")
        fGM0057 = AvoirValeurConfig("GM-0057")
        fGM0058 = AvoirValeurConfig("GM-0058")

    End Sub

    ''' <summary>
    ''' Writes a fresh file with the root and one child per setting. It runs only when the file is
    ''' absent, so an existing file is never overwritten here.
    ''' </summary>
    Private Sub CreerFichierXML()
        Dim xmlDocument As New XmlDocument()

        'On crée l'entête XML
        Dim xmlPI As XmlProcessingInstruction = xmlDocument.CreateProcessingInstruction("xml", "version='1.0' encoding='UTF-8'")
        xmlDocument.AppendChild(xmlPI)

        'On crée la racine
        Dim xmlElement As XmlElement = xmlDocument.CreateElement("ZALVELIO")
        xmlDocument.AppendChild(xmlElement)

        Dim xmlNode As XmlNode

        ' An element with empty content reads back as an empty string, so ManqueInfo reports these
        ' settings as missing until they are filled in.
        xmlNode = xmlDocument.CreateElement("IDMachine")
        xmlNode.InnerXml = ""
        xmlElement.AppendChild(xmlNode)

        xmlNode = xmlDocument.CreateElement("PWMachine")
        xmlNode.InnerXml = ""
        xmlElement.AppendChild(xmlNode)

        xmlNode = xmlDocument.CreateElement("NumeroGMF")
        xmlNode.InnerXml = ""
        xmlElement.AppendChild(xmlNode)

        xmlNode = xmlDocument.CreateElement("IdentifiantUtilisateur")
        xmlNode.InnerXml = ""
        xmlElement.AppendChild(xmlNode)

        xmlNode = xmlDocument.CreateElement("Path")
        ' InnerText escapes characters such as & that a folder path may contain; this is the only
        ' setting given a real default.
        xmlNode.InnerText = My.Application.Info.DirectoryPath
        xmlElement.AppendChild(xmlNode)

        'Registres
        xmlNode = xmlDocument.CreateElement("GM-0006")
        xmlNode.InnerXml = "NON"
        xmlElement.AppendChild(xmlNode)

        xmlNode = xmlDocument.CreateElement("GM-0042")
        xmlNode.InnerXml = "NON"
        xmlElement.AppendChild(xmlNode)

        xmlNode = xmlDocument.CreateElement("GM-0057")
        xmlNode.InnerXml = "NON"
        xmlElement.AppendChild(xmlNode)

        xmlNode = xmlDocument.CreateElement("GM-0058")
        xmlNode.InnerXml = "NON"
        xmlElement.AppendChild(xmlNode)

        xmlDocument.Save(pathFichierXML)
    End Sub

#Region "Registres"

    ''' <summary>
    ''' Like every property here, the setter changes only the field; EnregistreConfig must be called
    ''' to persist it.
    ''' </summary>
    Public Property GM0006() As String
        Get
            Return fGM0006
        End Get
        Set(ByVal value As String)
            fGM0006 = value
        End Set
    End Property

    Public Property GM0042() As String
        Get
            Return fGM0042
        End Get
        Set(ByVal value As String)
            fGM0042 = value
        End Set
    End Property

    Public Property PathMedisoft() As String
        Get
            Return fPath
        End Get
        Set(ByVal value As String)
            fPath = value
        End Set
    End Property


    Public Property GM0057() As String
        Get
            Return fGM0057
        End Get
        Set(ByVal value As String)
            fGM0057 = value
        End Set
    End Property

    Public Property GM0058() As String
        Get
            Return fGM0058
        End Get
        Set(ByVal value As String)
            fGM0058 = value
        End Set
    End Property
#End Region

#Region "Propriétés"

    Public Property PWMachine() As String
        Get
            Return fPWMachine
        End Get
        Set(ByVal value As String)
            fPWMachine = value
        End Set
    End Property

    Public Property NumeroGMF() As String
        Get
            Return fNumeroGMF
        End Get
        Set(ByVal value As String)
            fNumeroGMF = value
        End Set
    End Property

    Public Property IDMachine() As String
        Get
            Return fIDMachine
        End Get
        Set(ByVal value As String)
            fIDMachine = value
        End Set
    End Property

    Public Property IdentifiantUtilisateur() As String
        Get
            Return fIdentifiantUtilisateur
        End Get

        Set(ByVal value As String)
            fIdentifiantUtilisateur = value
        End Set
    End Property

    ''' <summary>
    ''' Or evaluates all five comparisons and gives True if any field is empty. Example: right after
    ''' a first run PWMachine is empty, so it returns True although Path holds the executable
    ''' folder. The register flags are not checked.
    ''' </summary>
    Public Function ManqueInfo() As Boolean
        Return fPWMachine = String.Empty Or fIDMachine = String.Empty Or fIdentifiantUtilisateur = String.Empty Or fNumeroGMF = String.Empty Or fPath = String.Empty
    End Function

    ''' <summary>
    ''' Returns the text of the single element with that tag name, or an empty string when the file
    ''' is gone, the tag is absent or it occurs more than once. Tags are matched anywhere in the
    ''' document, not only under the root.
    ''' </summary>
    Private Function AvoirValeurConfig(ByVal Element As String)
        Dim Valeur As String = ""

        If My.Computer.FileSystem.FileExists(pathFichierXML) Then
            Dim xmlFichier As New XmlDocument()
            xmlFichier.Load(pathFichierXML)
            Dim xmlNL As XmlNodeList
            xmlNL = xmlFichier.GetElementsByTagName(Element)

            If xmlNL.Count = 1 Then
                ' InnerText returns the text unescaped: a stored "&amp;" is read as "&".
                Valeur = xmlNL.Item(0).InnerText
            End If
        End If

        Return Valeur
    End Function

    ''' <summary>
    ''' If the file was deleted since construction, nothing is written and no error is raised.
    ''' </summary>
    Public Sub EnregistreConfig()
        If My.Computer.FileSystem.FileExists(pathFichierXML) Then
            Dim xmlFichier As New XmlDocument()
            xmlFichier.Load(pathFichierXML)
            Dim xmlNL As XmlNodeList

            xmlNL = xmlFichier.GetElementsByTagName("PWMachine")
            ' A setting is written only when its tag occurs exactly once; otherwise the file keeps
            ' what it had.
            If xmlNL.Count = 1 Then
                ' InnerText escapes the value, so a & or < is saved as it was typed.
                xmlNL.Item(0).InnerText = fPWMachine
            End If

            xmlNL = xmlFichier.GetElementsByTagName("IDMachine")
            If xmlNL.Count = 1 Then
                xmlNL.Item(0).InnerText = fIDMachine
            End If

            xmlNL = xmlFichier.GetElementsByTagName("NumeroGMF")
            If xmlNL.Count = 1 Then
                xmlNL.Item(0).InnerText = fNumeroGMF
            End If

            xmlNL = xmlFichier.GetElementsByTagName("IdentifiantUtilisateur")
            If xmlNL.Count = 1 Then
                xmlNL.Item(0).InnerText = fIdentifiantUtilisateur
            End If

            xmlNL = xmlFichier.GetElementsByTagName("Path")
            If xmlNL.Count = 1 Then
                xmlNL.Item(0).InnerText = fPath
            Else
                Dim xmlNu As XmlNode = xmlFichier.CreateElement("Path")
                xmlNu.InnerText = fPath
                xmlFichier.DocumentElement.AppendChild(xmlNu)
            End If

            'Registres
            xmlNL = xmlFichier.GetElementsByTagName("GM-0006")
            If xmlNL.Count = 1 Then
                xmlNL.Item(0).InnerText = fGM0006
            End If

            xmlNL = xmlFichier.GetElementsByTagName("GM-0042")
            If xmlNL.Count = 1 Then
                xmlNL.Item(0).InnerText = fGM0042
            End If

            xmlNL = xmlFichier.GetElementsByTagName("GM-0057")
            If xmlNL.Count = 1 Then
                xmlNL.Item(0).InnerText = fGM0057
            End If

            xmlNL = xmlFichier.GetElementsByTagName("GM-0058")
            If xmlNL.Count = 1 Then
                xmlNL.Item(0).InnerText = fGM0058
            End If

            xmlFichier.Save(pathFichierXML)
        End If

    End Sub
#End Region

End Class

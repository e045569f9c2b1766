' Stand-in for the client protocol of Microsoft's Web Services Enhancements 1.0, which no package
' registry serves. A call made while RequestSoapContext holds attachments goes out as one DIME
' message, the SOAP envelope first; a DIME reply gives its envelope to the proxy and its other
' records to ResponseSoapContext. Calls and replies without attachments pass through unchanged.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Net
Imports Microsoft.Web.Services.Dime

Public Class SoapContext
    Public ReadOnly Property Attachments As New Collection(Of DimeAttachment)
End Class

Public Class WebServicesClientProtocol
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    Public ReadOnly Property RequestSoapContext As New SoapContext
    Public ReadOnly Property ResponseSoapContext As New SoapContext

    Protected Overrides Function GetWebRequest(ByVal uri As Uri) As WebRequest
        Return New RequeteDime(MyBase.GetWebRequest(uri), Me)
    End Function

    ''' <summary>
    ''' Keeps the envelope that the proxy writes, and sends it at GetResponse, alone or in DIME with
    ''' the request's attachments. Everything else is the inner request's.
    ''' </summary>
    Private Class RequeteDime
        Inherits WebRequest

        Private ReadOnly fInterne As WebRequest
        Private ReadOnly fProtocole As WebServicesClientProtocol
        Private ReadOnly fEnveloppe As New FluxRetenu

        Public Sub New(ByVal interne As WebRequest, ByVal protocole As WebServicesClientProtocol)
            fInterne = interne
            fProtocole = protocole
        End Sub

        Public Overrides Property Method As String
            Get
                Return fInterne.Method
            End Get
            Set(ByVal value As String)
                fInterne.Method = value
            End Set
        End Property

        Public Overrides Property Headers As WebHeaderCollection
            Get
                Return fInterne.Headers
            End Get
            Set(ByVal value As WebHeaderCollection)
                fInterne.Headers = value
            End Set
        End Property

        Public Overrides Property ContentType As String
            Get
                Return fInterne.ContentType
            End Get
            Set(ByVal value As String)
                fInterne.ContentType = value
            End Set
        End Property

        Public Overrides ReadOnly Property RequestUri As Uri
            Get
                Return fInterne.RequestUri
            End Get
        End Property

        Public Overrides Function GetRequestStream() As Stream
            fEnveloppe.SetLength(0)
            Return fEnveloppe
        End Function

        Public Overrides Function GetResponse() As WebResponse
            Dim pieces As Collection(Of DimeAttachment) = fProtocole.RequestSoapContext.Attachments
            fProtocole.ResponseSoapContext.Attachments.Clear()
            If pieces.Count > 0 Then
                Dim enregistrements As New List(Of DimeAttachment)
                enregistrements.Add(New DimeAttachment(DimeMessage.TypeEnveloppe, TypeFormatEnum.AbsoluteUri, fEnveloppe))
                enregistrements.AddRange(pieces)
                Dim message As New MemoryStream
                DimeMessage.Ecrire(message, enregistrements)
                fInterne.ContentType = "application/dime"
                Envoyer(message.ToArray())
            Else
                Envoyer(fEnveloppe.ToArray())
            End If

            Dim reponse As WebResponse = fInterne.GetResponse()
            If Not reponse.ContentType.StartsWith("application/dime", StringComparison.OrdinalIgnoreCase) Then Return reponse
            Dim enregistrementsRecus As List(Of DimeAttachment)
            Using flux As Stream = reponse.GetResponseStream()
                enregistrementsRecus = DimeMessage.Lire(flux)
            End Using
            reponse.Close()
            For i As Integer = 1 To enregistrementsRecus.Count - 1
                fProtocole.ResponseSoapContext.Attachments.Add(enregistrementsRecus(i))
            Next
            Return New ReponseDime(enregistrementsRecus(0).Stream)
        End Function

        Private Sub Envoyer(ByVal corps As Byte())
            fInterne.ContentLength = corps.Length
            Using flux As Stream = fInterne.GetRequestStream()
                flux.Write(corps, 0, corps.Length)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' The proxy closes the request stream once the envelope is written; the bytes must stay.
    ''' </summary>
    Private Class FluxRetenu
        Inherits MemoryStream

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        End Sub
    End Class

    ''' <summary>
    ''' The envelope of a DIME reply, handed to the proxy as a plain SOAP reply.
    ''' </summary>
    Private Class ReponseDime
        Inherits WebResponse

        Private ReadOnly fEnveloppe As Stream

        Public Sub New(ByVal enveloppe As Stream)
            fEnveloppe = enveloppe
        End Sub

        Public Overrides Property ContentType As String
            Get
                Return "text/xml; charset=utf-8"
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Overrides Property ContentLength As Long
            Get
                Return fEnveloppe.Length
            End Get
            Set(ByVal value As Long)
            End Set
        End Property

        Public Overrides ReadOnly Property Headers As WebHeaderCollection
            Get
                Dim entetes As New WebHeaderCollection
                entetes(HttpResponseHeader.ContentType) = ContentType
                Return entetes
            End Get
        End Property

        Public Overrides Function GetResponseStream() As Stream
            Return fEnveloppe
        End Function

        Public Overrides Sub Close()
        End Sub
    End Class

End Class

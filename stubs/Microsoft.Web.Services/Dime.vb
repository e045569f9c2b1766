' Stand-in for the DIME part of Microsoft's Web Services Enhancements 1.0, which no package
' registry serves. It holds the attachments that the program sends and receives, and the reading
' and writing of DIME messages, which the RAMQ stand-in (stubs/RAMQ) uses too.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Namespace Dime

    ''' <summary>
    ''' The TYPE_T of a DIME record: a media type (attachments) or an absolute URI (the envelope).
    ''' </summary>
    Public Enum TypeFormatEnum
        MediaType = 1
        AbsoluteUri = 2
    End Enum

    ''' <summary>
    ''' One record of a DIME message: its type, the kind of that type, an id and the bytes in Stream.
    ''' </summary>
    Public Class DimeAttachment
        Public Property Type As String
        Public Property TypeFormat As TypeFormatEnum
        Public Property Id As String = "uuid:" & Guid.NewGuid().ToString()
        Public Property Stream As Stream

        Public Sub New(ByVal contentType As String, ByVal typeFormat As TypeFormatEnum, ByVal path As String)
            Me.New(contentType, typeFormat, New MemoryStream(File.ReadAllBytes(path)))
        End Sub

        Public Sub New(ByVal contentType As String, ByVal typeFormat As TypeFormatEnum, ByVal flux As Stream)
            Type = contentType
            Me.TypeFormat = typeFormat
            Stream = flux
        End Sub
    End Class

    ''' <summary>
    ''' Reads and writes DIME messages: each record is a 12-byte header (version 1, MB on the first
    ''' record, ME on the last, the type format, then the lengths of options, id, type and data, big
    ''' endian), followed by its id, type and data, each padded with zeros to 4 bytes.
    ''' </summary>
    Public Class DimeMessage
        Public Const TypeEnveloppe As String = "http://schemas.xmlsoap.org/soap/envelope/"

        Public Shared Sub Ecrire(ByVal flux As Stream, ByVal enregistrements As IList(Of DimeAttachment))
            For i As Integer = 0 To enregistrements.Count - 1
                Dim enr As DimeAttachment = enregistrements(i)
                Dim id As Byte() = Encoding.ASCII.GetBytes(If(enr.Id, ""))
                Dim type As Byte() = Encoding.ASCII.GetBytes(If(enr.Type, ""))
                Dim donnees As New MemoryStream
                enr.Stream.Position = 0
                enr.Stream.CopyTo(donnees)
                Dim entete(11) As Byte
                entete(0) = CByte(&H8 Or If(i = 0, &H4, 0) Or If(i = enregistrements.Count - 1, &H2, 0))
                entete(1) = CByte(enr.TypeFormat << 4)
                EcrireEntier(entete, 4, id.Length, 2)
                EcrireEntier(entete, 6, type.Length, 2)
                EcrireEntier(entete, 8, CInt(donnees.Length), 4)
                flux.Write(entete, 0, 12)
                EcrireBloc(flux, id)
                EcrireBloc(flux, type)
                EcrireBloc(flux, donnees.ToArray())
            Next
        End Sub

        Public Shared Function Lire(ByVal flux As Stream) As List(Of DimeAttachment)
            Dim enregistrements As New List(Of DimeAttachment)
            Dim entete As Byte()
            Do
                entete = LireBloc(flux, 12)
                If entete(0) >> 3 <> 1 Then Throw New InvalidDataException("Version DIME inconnue")
                LireBloc(flux, LireEntier(entete, 2, 2))
                Dim id As String = Encoding.ASCII.GetString(LireBloc(flux, LireEntier(entete, 4, 2)))
                Dim type As String = Encoding.ASCII.GetString(LireBloc(flux, LireEntier(entete, 6, 2)))
                Dim donnees As Byte() = LireBloc(flux, LireEntier(entete, 8, 4))
                Dim enr As New DimeAttachment(type, CType(entete(1) >> 4, TypeFormatEnum), New MemoryStream(donnees))
                enr.Id = id
                enregistrements.Add(enr)
            Loop Until (entete(0) And &H2) <> 0
            Return enregistrements
        End Function

        Private Shared Sub EcrireEntier(ByVal tampon As Byte(), ByVal position As Integer, ByVal valeur As Integer, ByVal taille As Integer)
            For i As Integer = 0 To taille - 1
                tampon(position + i) = CByte((valeur >> (8 * (taille - 1 - i))) And &HFF)
            Next
        End Sub

        Private Shared Function LireEntier(ByVal tampon As Byte(), ByVal position As Integer, ByVal taille As Integer) As Integer
            Dim valeur As Integer = 0
            For i As Integer = 0 To taille - 1
                valeur = (valeur << 8) Or tampon(position + i)
            Next
            Return valeur
        End Function

        Private Shared Function Remplissage(ByVal longueur As Integer) As Integer
            Return (4 - longueur Mod 4) Mod 4
        End Function

        Private Shared Sub EcrireBloc(ByVal flux As Stream, ByVal octets As Byte())
            flux.Write(octets, 0, octets.Length)
            flux.Write(New Byte(3) {}, 0, Remplissage(octets.Length))
        End Sub

        ''' <summary>
        ''' Reads longueur bytes and the padding that follows them.
        ''' </summary>
        Private Shared Function LireBloc(ByVal flux As Stream, ByVal longueur As Integer) As Byte()
            Dim tampon(longueur + Remplissage(longueur) - 1) As Byte
            Dim total As Integer = 0
            While total < tampon.Length
                Dim lu As Integer = flux.Read(tampon, total, tampon.Length - total)
                If lu = 0 Then Throw New EndOfStreamException("Message DIME tronqué")
                total += lu
            End While
            ReDim Preserve tampon(longueur - 1)
            Return tampon
        End Function
    End Class

End Namespace

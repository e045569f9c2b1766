' Reads Registre.xml from the application folder when the form opens and splits its records
' between two list views: ListView for records whose Erreur child is true, ListView2 for the rest.
' Each child of the root element is one record; its first child gives the item text and every
' other child except Erreur becomes a subitem column. Pressing Escape closes the form.
Imports System.Xml
Public Class FormRegistre

    Private Sub FormRegistre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim XmlDocument As New XmlDocument
        Dim XmlNode As XmlNode
        Dim FileName As String
        Dim J As Integer

        FileName = My.Application.Info.DirectoryPath & "\Registre.xml"
        TabControl1.TabIndex = 0
        ' With no file, both lists stay empty.
        If System.IO.File.Exists(FileName) = True Then
            XmlDocument.Load(FileName)
            For Each XmlNode In XmlDocument.DocumentElement.ChildNodes
                Dim ItemErreur As New ListViewItem
                Dim ItemSucces As New ListViewItem
                ItemErreur.Text = XmlNode.ChildNodes(0).InnerXml
                ItemSucces.Text = XmlNode.ChildNodes(0).InnerXml
                For J = 1 To XmlNode.ChildNodes.Count - 1
                    If XmlNode.ChildNodes(J).Name.ToUpper = "ERREUR" Then
                        If Not CBool(XmlNode.ChildNodes(J).InnerXml) Then
                            ItemSucces.ImageIndex = 0
                        Else
                            ItemErreur.ImageIndex = 1
                        End If
                    Else
                        ' Erreur is looked up by name, so subitems keep file order wherever Erreur
                        ' sits among the children.
                        If Not CBool(XmlNode("Erreur").InnerXml) Then
                            ItemSucces.SubItems.Add(XmlNode.ChildNodes(J).InnerXml)
                        Else
                            ItemErreur.SubItems.Add(XmlNode.ChildNodes(J).InnerXml)
                        End If
                    End If
                Next J
                ' Inserting at index 0 puts the last record in the file at the top.
                If CBool(XmlNode("Erreur").InnerXml) Then
                    ListView.Items.Insert(0, ItemErreur)
                Else
                    ListView2.Items.Insert(0, ItemSucces)
                End If

            Next
        End If
    End Sub

    Private Sub FormRegistre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
End Class

''' <summary>
''' Edits the settings held in a Configuration object. On load, each setting is copied into its text
''' box or combo box. The OK handler copies the controls back, calls EnregistreConfig and closes the
''' form. Cancel only closes the form, so the object is left unchanged. Enter and Escape trigger OK
''' and Cancel.
''' </summary>
Public Class FormConfig
    ''' <summary>
    ''' The load and OK handlers share this one instance, so edits land on the same object that
    ''' EnregistreConfig saves.
    ''' </summary>
    Dim FConfig As Configuration = New Configuration()

    Private Sub FormConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        eIDMachine.Text = FConfig.IDMachine
        ePWMachine.Text = FConfig.PWMachine
        eIdentifiantUtilisateur.Text = FConfig.IdentifiantUtilisateur
        eNumeroGMF.Text = FConfig.NumeroGMF
        ePath.Text = FConfig.PathMedisoft
        ComboBoxGM0006.Text = FConfig.GM0006
        ComboBoxGM0042.Text = FConfig.GM0042
        ComboBoxGM0057.Text = FConfig.GM0057
        ComboBoxGM0058.Text = FConfig.GM0058
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        FConfig.IDMachine = eIDMachine.Text
        FConfig.PWMachine = ePWMachine.Text
        FConfig.IdentifiantUtilisateur = eIdentifiantUtilisateur.Text
        FConfig.NumeroGMF = eNumeroGMF.Text
        FConfig.PathMedisoft = ePath.Text
        FConfig.GM0006 = ComboBoxGM0006.Text
        FConfig.GM0042 = ComboBoxGM0042.Text
        FConfig.GM0057 = ComboBoxGM0057.Text
        FConfig.GM0058 = ComboBoxGM0058.Text
        ' Runs only after all nine fields are assigned, so every edit is included.
        FConfig.EnregistreConfig()
        close()
    End Sub

    Private Sub FormConfig_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' PerformClick makes the keys follow the same path as clicking the buttons.
        If e.KeyChar = ChrW(Keys.Enter) Then bOk.PerformClick()
        If e.KeyChar = ChrW(Keys.Escape) Then bCancel.PerformClick()
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Close()
    End Sub

    Private Sub bDossier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDossier.Click
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ePath.Text = FolderBrowserDialog.SelectedPath
            ' For example, C:\Data becomes C:\Data\, while a drive root such as C:\ is left
            ' unchanged.
            If Not ePath.Text.EndsWith("\") Then
                ePath.Text = ePath.Text & "\"
            End If
        End If
    End Sub

End Class

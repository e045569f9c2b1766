<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfig
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
        Me.Label1 = New System.Windows.Forms.Label
        Me.eIDMachine = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ePWMachine = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.eNumeroGMF = New System.Windows.Forms.TextBox
        Me.eIdentifiantUtilisateur = New System.Windows.Forms.TextBox
        Me.bOk = New System.Windows.Forms.Button
        Me.bCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboBoxGM0058 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBoxGM0057 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxGM0042 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBoxGM0006 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ePath = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.bDossier = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(317, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Identifiant machine :"
        '
        'eIDMachine
        '
        Me.eIDMachine.Location = New System.Drawing.Point(466, 6)
        Me.eIDMachine.Name = "eIDMachine"
        Me.eIDMachine.Size = New System.Drawing.Size(136, 23)
        Me.eIDMachine.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(317, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Mot de passe machine :"
        '
        'ePWMachine
        '
        Me.ePWMachine.Location = New System.Drawing.Point(466, 35)
        Me.ePWMachine.Name = "ePWMachine"
        Me.ePWMachine.Size = New System.Drawing.Size(136, 23)
        Me.ePWMachine.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Numéro GMF :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Identifiant utilisateur :"
        '
        'eNumeroGMF
        '
        Me.eNumeroGMF.Location = New System.Drawing.Point(161, 6)
        Me.eNumeroGMF.Name = "eNumeroGMF"
        Me.eNumeroGMF.Size = New System.Drawing.Size(136, 23)
        Me.eNumeroGMF.TabIndex = 0
        '
        'eIdentifiantUtilisateur
        '
        Me.eIdentifiantUtilisateur.Location = New System.Drawing.Point(161, 35)
        Me.eIdentifiantUtilisateur.Name = "eIdentifiantUtilisateur"
        Me.eIdentifiantUtilisateur.Size = New System.Drawing.Size(136, 23)
        Me.eIdentifiantUtilisateur.TabIndex = 1
        '
        'bOk
        '
        Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Image)
        Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bOk.Location = New System.Drawing.Point(174, 367)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(123, 34)
        Me.bOk.TabIndex = 8
        Me.bOk.Text = "Enregistrer  "
        Me.bOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOk.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bCancel.Location = New System.Drawing.Point(330, 367)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(123, 34)
        Me.bCancel.TabIndex = 9
        Me.bCancel.Text = "Annuler    "
        Me.bCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxGM0058)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ComboBoxGM0057)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ComboBoxGM0042)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ComboBoxGM0006)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 107)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(587, 245)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Questions et réponses "
        '
        'ComboBoxGM0058
        '
        Me.ComboBoxGM0058.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGM0058.FormattingEnabled = True
        Me.ComboBoxGM0058.Items.AddRange(New Object() {"NON", "OUI"})
        Me.ComboBoxGM0058.Location = New System.Drawing.Point(10, 186)
        Me.ComboBoxGM0058.Name = "ComboBoxGM0058"
        Me.ComboBoxGM0058.Size = New System.Drawing.Size(71, 24)
        Me.ComboBoxGM0058.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(92, 186)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(489, 47)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'ComboBoxGM0057
        '
        Me.ComboBoxGM0057.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGM0057.FormattingEnabled = True
        Me.ComboBoxGM0057.Items.AddRange(New Object() {"NON", "OUI"})
        Me.ComboBoxGM0057.Location = New System.Drawing.Point(10, 130)
        Me.ComboBoxGM0057.Name = "ComboBoxGM0057"
        Me.ComboBoxGM0057.Size = New System.Drawing.Size(71, 24)
        Me.ComboBoxGM0057.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(92, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(489, 47)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'ComboBoxGM0042
        '
        Me.ComboBoxGM0042.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGM0042.FormattingEnabled = True
        Me.ComboBoxGM0042.Items.AddRange(New Object() {"NON", "OUI"})
        Me.ComboBoxGM0042.Location = New System.Drawing.Point(10, 80)
        Me.ComboBoxGM0042.Name = "ComboBoxGM0042"
        Me.ComboBoxGM0042.Size = New System.Drawing.Size(71, 24)
        Me.ComboBoxGM0042.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(92, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(489, 41)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Un autre médecin est déjà identifié comme le médecin de famille pour cette person" & _
            "ne assurée, désirez-vous tout de même poursuivre cette inscription ?"
        '
        'ComboBoxGM0006
        '
        Me.ComboBoxGM0006.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGM0006.FormattingEnabled = True
        Me.ComboBoxGM0006.Items.AddRange(New Object() {"NON", "OUI"})
        Me.ComboBoxGM0006.Location = New System.Drawing.Point(10, 29)
        Me.ComboBoxGM0006.Name = "ComboBoxGM0006"
        Me.ComboBoxGM0006.Size = New System.Drawing.Size(71, 24)
        Me.ComboBoxGM0006.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(92, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(489, 51)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Vous avez déjà transmis, pour cette personne, un code de vulnérabilité dans le ca" & _
            "dre de l'entente particulière sur les clientèles vulnérables. Désirez-vous conser" & _
            "ver ce code en GMF ?"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(200, 16)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Chemin d'accès du Medisoft.win :"
        '
        'ePath
        '
        Me.ePath.Location = New System.Drawing.Point(218, 67)
        Me.ePath.Name = "ePath"
        Me.ePath.Size = New System.Drawing.Size(342, 23)
        Me.ePath.TabIndex = 13
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'bDossier
        '
        Me.bDossier.Image = CType(resources.GetObject("bDossier.Image"), System.Drawing.Image)
        Me.bDossier.Location = New System.Drawing.Point(566, 60)
        Me.bDossier.Name = "bDossier"
        Me.bDossier.Size = New System.Drawing.Size(36, 36)
        Me.bDossier.TabIndex = 14
        Me.bDossier.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 408)
        Me.Controls.Add(Me.bDossier)
        Me.Controls.Add(Me.ePath)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.eIdentifiantUtilisateur)
        Me.Controls.Add(Me.eNumeroGMF)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ePWMachine)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.eIDMachine)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "FormConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents eIDMachine As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ePWMachine As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents eNumeroGMF As System.Windows.Forms.TextBox
    Friend WithEvents eIdentifiantUtilisateur As System.Windows.Forms.TextBox
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxGM0006 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGM0042 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGM0057 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGM0058 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ePath As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents bDossier As System.Windows.Forms.Button

End Class

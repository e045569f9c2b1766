<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.bMotDePasse = New System.Windows.Forms.Button()
        Me.bObtenirListe = New System.Windows.Forms.Button()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.LabelTemps = New System.Windows.Forms.Label()
        Me.bStart = New System.Windows.Forms.Button()
        Me.ImageListTimer = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBoxFichiers = New System.Windows.Forms.ListBox()
        Me.bConfig = New System.Windows.Forms.Button()
        Me.bRegistre = New System.Windows.Forms.Button()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelOk = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelErreur = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'bMotDePasse
        '
        Me.bMotDePasse.Image = CType(resources.GetObject("bMotDePasse.Image"), System.Drawing.Image)
        Me.bMotDePasse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bMotDePasse.Location = New System.Drawing.Point(12, 219)
        Me.bMotDePasse.Name = "bMotDePasse"
        Me.bMotDePasse.Size = New System.Drawing.Size(194, 33)
        Me.bMotDePasse.TabIndex = 0
        Me.bMotDePasse.Text = "Changer mot de passe machine"
        Me.bMotDePasse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bMotDePasse.UseVisualStyleBackColor = True
        '
        'bObtenirListe
        '
        Me.bObtenirListe.Image = CType(resources.GetObject("bObtenirListe.Image"), System.Drawing.Image)
        Me.bObtenirListe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bObtenirListe.Location = New System.Drawing.Point(212, 219)
        Me.bObtenirListe.Name = "bObtenirListe"
        Me.bObtenirListe.Size = New System.Drawing.Size(163, 33)
        Me.bObtenirListe.TabIndex = 1
        Me.bObtenirListe.Text = "Liste de la clientèle GMF"
        Me.bObtenirListe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bObtenirListe.UseVisualStyleBackColor = True
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'LabelTemps
        '
        Me.LabelTemps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTemps.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTemps.Location = New System.Drawing.Point(409, 15)
        Me.LabelTemps.Name = "LabelTemps"
        Me.LabelTemps.Size = New System.Drawing.Size(174, 23)
        Me.LabelTemps.TabIndex = 7
        Me.LabelTemps.Text = "Arrêt"
        Me.LabelTemps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bStart
        '
        Me.bStart.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bStart.ImageIndex = 0
        Me.bStart.ImageList = Me.ImageListTimer
        Me.bStart.Location = New System.Drawing.Point(12, 12)
        Me.bStart.Name = "bStart"
        Me.bStart.Size = New System.Drawing.Size(110, 34)
        Me.bStart.TabIndex = 9
        Me.bStart.Text = "Commencer"
        Me.bStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bStart.UseVisualStyleBackColor = True
        '
        'ImageListTimer
        '
        Me.ImageListTimer.ImageStream = CType(resources.GetObject("ImageListTimer.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListTimer.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListTimer.Images.SetKeyName(0, "stopwatch_run.png")
        Me.ImageListTimer.Images.SetKeyName(1, "stopwatch_stop.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBoxFichiers)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(571, 141)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Fichiers à traiter "
        '
        'ListBoxFichiers
        '
        Me.ListBoxFichiers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxFichiers.FormattingEnabled = True
        Me.ListBoxFichiers.ItemHeight = 14
        Me.ListBoxFichiers.Location = New System.Drawing.Point(16, 22)
        Me.ListBoxFichiers.Name = "ListBoxFichiers"
        Me.ListBoxFichiers.Size = New System.Drawing.Size(537, 102)
        Me.ListBoxFichiers.TabIndex = 9
        '
        'bConfig
        '
        Me.bConfig.Image = CType(resources.GetObject("bConfig.Image"), System.Drawing.Image)
        Me.bConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bConfig.Location = New System.Drawing.Point(475, 219)
        Me.bConfig.Name = "bConfig"
        Me.bConfig.Size = New System.Drawing.Size(108, 33)
        Me.bConfig.TabIndex = 11
        Me.bConfig.Text = "Configuration  "
        Me.bConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bConfig.UseVisualStyleBackColor = True
        '
        'bRegistre
        '
        Me.bRegistre.Image = CType(resources.GetObject("bRegistre.Image"), System.Drawing.Image)
        Me.bRegistre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bRegistre.Location = New System.Drawing.Point(381, 219)
        Me.bRegistre.Name = "bRegistre"
        Me.bRegistre.Size = New System.Drawing.Size(88, 33)
        Me.bRegistre.TabIndex = 12
        Me.bRegistre.Text = "Registre  "
        Me.bRegistre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bRegistre.UseVisualStyleBackColor = True
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelOk, Me.ToolStripStatusLabelErreur})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 263)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(594, 22)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 13
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelOk
        '
        Me.ToolStripStatusLabelOk.AutoSize = False
        Me.ToolStripStatusLabelOk.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabelOk.Name = "ToolStripStatusLabelOk"
        Me.ToolStripStatusLabelOk.Size = New System.Drawing.Size(297, 17)
        Me.ToolStripStatusLabelOk.Text = "Fichiers traités avec succès : 0"
        '
        'ToolStripStatusLabelErreur
        '
        Me.ToolStripStatusLabelErreur.AutoSize = False
        Me.ToolStripStatusLabelErreur.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabelErreur.Name = "ToolStripStatusLabelErreur"
        Me.ToolStripStatusLabelErreur.Size = New System.Drawing.Size(295, 17)
        Me.ToolStripStatusLabelErreur.Text = "Fichiers en erreur : 0"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 285)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.bRegistre)
        Me.Controls.Add(Me.bConfig)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bStart)
        Me.Controls.Add(Me.LabelTemps)
        Me.Controls.Add(Me.bObtenirListe)
        Me.Controls.Add(Me.bMotDePasse)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalveLio"
        Me.GroupBox1.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bMotDePasse As System.Windows.Forms.Button
    Friend WithEvents bObtenirListe As System.Windows.Forms.Button
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents LabelTemps As System.Windows.Forms.Label
    Friend WithEvents bStart As System.Windows.Forms.Button
    Friend WithEvents ImageListTimer As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxFichiers As System.Windows.Forms.ListBox
    Friend WithEvents bConfig As System.Windows.Forms.Button
    Friend WithEvents bRegistre As System.Windows.Forms.Button
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelOk As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelErreur As System.Windows.Forms.ToolStripStatusLabel
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.CmdQuitter = New System.Windows.Forms.Button()
        Me.CmdCreerParam = New System.Windows.Forms.Button()
        Me.ComboTypeParam = New System.Windows.Forms.ComboBox()
        Me.TextBoxNomParam = New System.Windows.Forms.TextBox()
        Me.TextBoxValeur = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelWarning = New System.Windows.Forms.Label()
        Me.LabelOKValeur = New System.Windows.Forms.Label()
        Me.LabelOKNom = New System.Windows.Forms.Label()
        Me.LabelOKType = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelUnite = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdQuitter
        '
        Me.CmdQuitter.Location = New System.Drawing.Point(318, 179)
        Me.CmdQuitter.Name = "CmdQuitter"
        Me.CmdQuitter.Size = New System.Drawing.Size(75, 23)
        Me.CmdQuitter.TabIndex = 0
        Me.CmdQuitter.Text = "&Quitter"
        Me.CmdQuitter.UseVisualStyleBackColor = True
        '
        'CmdCreerParam
        '
        Me.CmdCreerParam.Location = New System.Drawing.Point(49, 178)
        Me.CmdCreerParam.Name = "CmdCreerParam"
        Me.CmdCreerParam.Size = New System.Drawing.Size(111, 23)
        Me.CmdCreerParam.TabIndex = 1
        Me.CmdCreerParam.Text = "&Créer Paramètre"
        Me.CmdCreerParam.UseVisualStyleBackColor = True
        '
        'ComboTypeParam
        '
        Me.ComboTypeParam.FormattingEnabled = True
        Me.ComboTypeParam.Location = New System.Drawing.Point(158, 28)
        Me.ComboTypeParam.Name = "ComboTypeParam"
        Me.ComboTypeParam.Size = New System.Drawing.Size(121, 21)
        Me.ComboTypeParam.TabIndex = 2
        Me.ComboTypeParam.Text = "Choisir un type"
        '
        'TextBoxNomParam
        '
        Me.TextBoxNomParam.Location = New System.Drawing.Point(158, 69)
        Me.TextBoxNomParam.Name = "TextBoxNomParam"
        Me.TextBoxNomParam.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxNomParam.TabIndex = 3
        '
        'TextBoxValeur
        '
        Me.TextBoxValeur.Location = New System.Drawing.Point(158, 109)
        Me.TextBoxValeur.Name = "TextBoxValeur"
        Me.TextBoxValeur.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxValeur.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelWarning)
        Me.GroupBox1.Controls.Add(Me.LabelOKValeur)
        Me.GroupBox1.Controls.Add(Me.LabelOKNom)
        Me.GroupBox1.Controls.Add(Me.LabelOKType)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LabelUnite)
        Me.GroupBox1.Controls.Add(Me.TextBoxValeur)
        Me.GroupBox1.Controls.Add(Me.TextBoxNomParam)
        Me.GroupBox1.Controls.Add(Me.ComboTypeParam)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(406, 141)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nouveau paramètre"
        '
        'LabelWarning
        '
        Me.LabelWarning.AutoSize = True
        Me.LabelWarning.ForeColor = System.Drawing.Color.Red
        Me.LabelWarning.Location = New System.Drawing.Point(264, 112)
        Me.LabelWarning.Name = "LabelWarning"
        Me.LabelWarning.Size = New System.Drawing.Size(47, 13)
        Me.LabelWarning.TabIndex = 9
        Me.LabelWarning.Text = "Warning"
        '
        'LabelOKValeur
        '
        Me.LabelOKValeur.AutoSize = True
        Me.LabelOKValeur.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelOKValeur.Location = New System.Drawing.Point(6, 112)
        Me.LabelOKValeur.Name = "LabelOKValeur"
        Me.LabelOKValeur.Size = New System.Drawing.Size(22, 13)
        Me.LabelOKValeur.TabIndex = 10
        Me.LabelOKValeur.Text = "KO"
        '
        'LabelOKNom
        '
        Me.LabelOKNom.AutoSize = True
        Me.LabelOKNom.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelOKNom.Location = New System.Drawing.Point(5, 72)
        Me.LabelOKNom.Name = "LabelOKNom"
        Me.LabelOKNom.Size = New System.Drawing.Size(22, 13)
        Me.LabelOKNom.TabIndex = 10
        Me.LabelOKNom.Text = "KO"
        '
        'LabelOKType
        '
        Me.LabelOKType.AutoSize = True
        Me.LabelOKType.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelOKType.Location = New System.Drawing.Point(6, 31)
        Me.LabelOKType.Name = "LabelOKType"
        Me.LabelOKType.Size = New System.Drawing.Size(22, 13)
        Me.LabelOKType.TabIndex = 10
        Me.LabelOKType.Text = "KO"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(33, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Valeur du paramètre"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Nom du paramètre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Type de paramètre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(297, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Unité Actuelle"
        '
        'LabelUnite
        '
        Me.LabelUnite.AutoSize = True
        Me.LabelUnite.Location = New System.Drawing.Point(299, 35)
        Me.LabelUnite.Name = "LabelUnite"
        Me.LabelUnite.Size = New System.Drawing.Size(16, 13)
        Me.LabelUnite.TabIndex = 5
        Me.LabelUnite.Text = "..."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(99, 209)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(254, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 271)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdQuitter)
        Me.Controls.Add(Me.CmdCreerParam)
        Me.Name = "Form1"
        Me.Text = "Création Param Part"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdQuitter As System.Windows.Forms.Button
    Friend WithEvents CmdCreerParam As System.Windows.Forms.Button
    Friend WithEvents ComboTypeParam As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxNomParam As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxValeur As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelUnite As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelWarning As System.Windows.Forms.Label
    Friend WithEvents LabelOKValeur As System.Windows.Forms.Label
    Friend WithEvents LabelOKNom As System.Windows.Forms.Label
    Friend WithEvents LabelOKType As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class

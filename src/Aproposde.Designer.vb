<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aproposde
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aproposde))
        Me.Version = New System.Windows.Forms.Label()
        Me.NomSite = New System.Windows.Forms.Label()
        Me.NomSoc = New System.Windows.Forms.Label()
        Me.NonProd = New System.Windows.Forms.Label()
        Me.CopyRight = New System.Windows.Forms.Label()
        Me.LabelProd = New System.Windows.Forms.Label()
        Me.LabelVer = New System.Windows.Forms.Label()
        Me.LabelCR = New System.Windows.Forms.Label()
        Me.LabelSoc = New System.Windows.Forms.Label()
        Me.LinkSite = New System.Windows.Forms.LinkLabel()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.TextBoxDes = New System.Windows.Forms.TextBox()
        Me.Des = New System.Windows.Forms.Label()
        Me.Logo = New System.Windows.Forms.PictureBox()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.Location = New System.Drawing.Point(12, 199)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(48, 13)
        Me.Version.TabIndex = 16
        Me.Version.Text = "Version :"
        '
        'NomSite
        '
        Me.NomSite.AutoSize = True
        Me.NomSite.Location = New System.Drawing.Point(12, 322)
        Me.NomSite.Name = "NomSite"
        Me.NomSite.Size = New System.Drawing.Size(54, 13)
        Me.NomSite.TabIndex = 17
        Me.NomSite.Text = "WebSite :"
        '
        'NomSoc
        '
        Me.NomSoc.AutoSize = True
        Me.NomSoc.Location = New System.Drawing.Point(12, 281)
        Me.NomSoc.Name = "NomSoc"
        Me.NomSoc.Size = New System.Drawing.Size(88, 13)
        Me.NomSoc.TabIndex = 18
        Me.NomSoc.Text = "Company Name :"
        '
        'NonProd
        '
        Me.NonProd.AutoSize = True
        Me.NonProd.Location = New System.Drawing.Point(12, 158)
        Me.NonProd.Name = "NonProd"
        Me.NonProd.Size = New System.Drawing.Size(81, 13)
        Me.NonProd.TabIndex = 19
        Me.NonProd.Text = "Product Name :"
        '
        'CopyRight
        '
        Me.CopyRight.AutoSize = True
        Me.CopyRight.Location = New System.Drawing.Point(13, 240)
        Me.CopyRight.Name = "CopyRight"
        Me.CopyRight.Size = New System.Drawing.Size(57, 13)
        Me.CopyRight.TabIndex = 20
        Me.CopyRight.Text = "Copyright :"
        '
        'LabelProd
        '
        Me.LabelProd.AutoSize = True
        Me.LabelProd.Location = New System.Drawing.Point(113, 158)
        Me.LabelProd.Name = "LabelProd"
        Me.LabelProd.Size = New System.Drawing.Size(86, 13)
        Me.LabelProd.TabIndex = 21
        Me.LabelProd.Text = "MBC Analogique"
        '
        'LabelVer
        '
        Me.LabelVer.AutoSize = True
        Me.LabelVer.Location = New System.Drawing.Point(113, 199)
        Me.LabelVer.Name = "LabelVer"
        Me.LabelVer.Size = New System.Drawing.Size(22, 13)
        Me.LabelVer.TabIndex = 22
        Me.LabelVer.Text = "1.6"
        '
        'LabelCR
        '
        Me.LabelCR.AutoSize = True
        Me.LabelCR.Location = New System.Drawing.Point(113, 240)
        Me.LabelCR.Name = "LabelCR"
        Me.LabelCR.Size = New System.Drawing.Size(112, 13)
        Me.LabelCR.TabIndex = 23
        Me.LabelCR.Text = "Pridatra Technologies"
        '
        'LabelSoc
        '
        Me.LabelSoc.AutoSize = True
        Me.LabelSoc.Location = New System.Drawing.Point(113, 281)
        Me.LabelSoc.Name = "LabelSoc"
        Me.LabelSoc.Size = New System.Drawing.Size(118, 13)
        Me.LabelSoc.TabIndex = 24
        Me.LabelSoc.Text = "Pridatra Techonologies"
        '
        'LinkSite
        '
        Me.LinkSite.AutoSize = True
        Me.LinkSite.Location = New System.Drawing.Point(113, 322)
        Me.LinkSite.Name = "LinkSite"
        Me.LinkSite.Size = New System.Drawing.Size(94, 13)
        Me.LinkSite.TabIndex = 25
        Me.LinkSite.TabStop = True
        Me.LinkSite.Text = "www.pridatra.com"
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(324, 341)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(76, 24)
        Me.OKButton.TabIndex = 27
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'TextBoxDes
        '
        Me.TextBoxDes.AcceptsReturn = True
        Me.TextBoxDes.AcceptsTab = True
        Me.TextBoxDes.AccessibleName = "Description"
        Me.TextBoxDes.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TextBoxDes.AllowDrop = True
        Me.TextBoxDes.Location = New System.Drawing.Point(248, 176)
        Me.TextBoxDes.Multiline = True
        Me.TextBoxDes.Name = "TextBoxDes"
        Me.TextBoxDes.ReadOnly = True
        Me.TextBoxDes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxDes.Size = New System.Drawing.Size(213, 159)
        Me.TextBoxDes.TabIndex = 28
        Me.TextBoxDes.Text = resources.GetString("TextBoxDes.Text")
        '
        'Des
        '
        Me.Des.AutoSize = True
        Me.Des.Location = New System.Drawing.Point(245, 158)
        Me.Des.Name = "Des"
        Me.Des.Size = New System.Drawing.Size(66, 13)
        Me.Des.TabIndex = 29
        Me.Des.Text = "Description :"
        '
        'Logo
        '
        Me.Logo.Image = Global.MBC_AN_Control.My.Resources.Resources.lorvirix_logo_hd1
        Me.Logo.Location = New System.Drawing.Point(39, 12)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(395, 125)
        Me.Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Logo.TabIndex = 15
        Me.Logo.TabStop = False
        '
        'Aproposde
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 390)
        Me.Controls.Add(Me.Des)
        Me.Controls.Add(Me.TextBoxDes)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.LinkSite)
        Me.Controls.Add(Me.LabelSoc)
        Me.Controls.Add(Me.LabelCR)
        Me.Controls.Add(Me.LabelVer)
        Me.Controls.Add(Me.LabelProd)
        Me.Controls.Add(Me.CopyRight)
        Me.Controls.Add(Me.NonProd)
        Me.Controls.Add(Me.NomSoc)
        Me.Controls.Add(Me.NomSite)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Logo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Aproposde"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Us..."
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Logo As System.Windows.Forms.PictureBox
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents NomSite As System.Windows.Forms.Label
    Friend WithEvents NomSoc As System.Windows.Forms.Label
    Friend WithEvents NonProd As System.Windows.Forms.Label
    Friend WithEvents CopyRight As System.Windows.Forms.Label
    Friend WithEvents LabelProd As System.Windows.Forms.Label
    Friend WithEvents LabelVer As System.Windows.Forms.Label
    Friend WithEvents LabelCR As System.Windows.Forms.Label
    Friend WithEvents LabelSoc As System.Windows.Forms.Label
    Friend WithEvents LinkSite As System.Windows.Forms.LinkLabel
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents TextBoxDes As System.Windows.Forms.TextBox
    Friend WithEvents Des As System.Windows.Forms.Label

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreditsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CreditsForm))
        Me.lblCredits = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblDeveloper = New System.Windows.Forms.Label()
        Me.lblProjectCreator = New System.Windows.Forms.Label()
        Me.lblLogoDesigner = New System.Windows.Forms.Label()
        Me.lblMentorsAdvisors = New System.Windows.Forms.Label()
        Me.lblProjectCreatorValue = New System.Windows.Forms.Label()
        Me.lblLogoDesignerValue = New System.Windows.Forms.Label()
        Me.lblInstitution = New System.Windows.Forms.Label()
        Me.lblVersionValue = New System.Windows.Forms.Label()
        Me.lblDeveloperValue = New System.Windows.Forms.Label()
        Me.lblMentorsAdvisorsValue = New System.Windows.Forms.Label()
        Me.lblInstitutionValue = New System.Windows.Forms.Label()
        Me.picBototo = New System.Windows.Forms.PictureBox()
        CType(Me.picBototo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCredits
        '
        Me.lblCredits.AutoSize = True
        Me.lblCredits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredits.Location = New System.Drawing.Point(14, 22)
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Size = New System.Drawing.Size(66, 20)
        Me.lblCredits.TabIndex = 6
        Me.lblCredits.Text = "Credits"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(12, 62)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(57, 16)
        Me.lblVersion.TabIndex = 7
        Me.lblVersion.Text = "Version:"
        '
        'lblDeveloper
        '
        Me.lblDeveloper.AutoSize = True
        Me.lblDeveloper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeveloper.Location = New System.Drawing.Point(12, 91)
        Me.lblDeveloper.Name = "lblDeveloper"
        Me.lblDeveloper.Size = New System.Drawing.Size(75, 16)
        Me.lblDeveloper.TabIndex = 8
        Me.lblDeveloper.Text = "Developer:"
        '
        'lblProjectCreator
        '
        Me.lblProjectCreator.AutoSize = True
        Me.lblProjectCreator.Location = New System.Drawing.Point(51, 225)
        Me.lblProjectCreator.Name = "lblProjectCreator"
        Me.lblProjectCreator.Size = New System.Drawing.Size(117, 13)
        Me.lblProjectCreator.TabIndex = 9
        Me.lblProjectCreator.Text = "Bot-oto Project Creator:"
        '
        'lblLogoDesigner
        '
        Me.lblLogoDesigner.AutoSize = True
        Me.lblLogoDesigner.Location = New System.Drawing.Point(51, 245)
        Me.lblLogoDesigner.Name = "lblLogoDesigner"
        Me.lblLogoDesigner.Size = New System.Drawing.Size(116, 13)
        Me.lblLogoDesigner.TabIndex = 10
        Me.lblLogoDesigner.Text = "Bot-oto Logo Designer:"
        '
        'lblMentorsAdvisors
        '
        Me.lblMentorsAdvisors.AutoSize = True
        Me.lblMentorsAdvisors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMentorsAdvisors.Location = New System.Drawing.Point(12, 121)
        Me.lblMentorsAdvisors.Name = "lblMentorsAdvisors"
        Me.lblMentorsAdvisors.Size = New System.Drawing.Size(67, 48)
        Me.lblMentorsAdvisors.TabIndex = 11
        Me.lblMentorsAdvisors.Text = "Mentors" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      and     :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Advisors"
        Me.lblMentorsAdvisors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProjectCreatorValue
        '
        Me.lblProjectCreatorValue.AutoSize = True
        Me.lblProjectCreatorValue.Location = New System.Drawing.Point(174, 225)
        Me.lblProjectCreatorValue.Name = "lblProjectCreatorValue"
        Me.lblProjectCreatorValue.Size = New System.Drawing.Size(72, 13)
        Me.lblProjectCreatorValue.TabIndex = 12
        Me.lblProjectCreatorValue.Text = "Sam Porter"
        '
        'lblLogoDesignerValue
        '
        Me.lblLogoDesignerValue.AutoSize = True
        Me.lblLogoDesignerValue.Location = New System.Drawing.Point(173, 245)
        Me.lblLogoDesignerValue.Name = "lblLogoDesignerValue"
        Me.lblLogoDesignerValue.Size = New System.Drawing.Size(108, 13)
        Me.lblLogoDesignerValue.TabIndex = 13
        Me.lblLogoDesignerValue.Text = "Dana Fielding"
        '
        'lblInstitution
        '
        Me.lblInstitution.AutoSize = True
        Me.lblInstitution.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstitution.Location = New System.Drawing.Point(12, 182)
        Me.lblInstitution.Name = "lblInstitution"
        Me.lblInstitution.Size = New System.Drawing.Size(65, 16)
        Me.lblInstitution.TabIndex = 14
        Me.lblInstitution.Text = "Institution:"
        '
        'lblVersionValue
        '
        Me.lblVersionValue.AutoSize = True
        Me.lblVersionValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersionValue.Location = New System.Drawing.Point(93, 62)
        Me.lblVersionValue.Name = "lblVersionValue"
        Me.lblVersionValue.Size = New System.Drawing.Size(32, 16)
        Me.lblVersionValue.TabIndex = 15
        Me.lblVersionValue.Text = "v1.0"
        '
        'lblDeveloperValue
        '
        Me.lblDeveloperValue.AutoSize = True
        Me.lblDeveloperValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeveloperValue.Location = New System.Drawing.Point(93, 91)
        Me.lblDeveloperValue.Name = "lblDeveloperValue"
        Me.lblDeveloperValue.Size = New System.Drawing.Size(89, 16)
        Me.lblDeveloperValue.TabIndex = 16
        Me.lblDeveloperValue.Text = "Sam Porter"
        '
        'lblMentorsAdvisorsValue
        '
        Me.lblMentorsAdvisorsValue.AutoSize = True
        Me.lblMentorsAdvisorsValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMentorsAdvisorsValue.Location = New System.Drawing.Point(93, 131)
        Me.lblMentorsAdvisorsValue.Name = "lblMentorsAdvisorsValue"
        Me.lblMentorsAdvisorsValue.Size = New System.Drawing.Size(143, 32)
        Me.lblMentorsAdvisorsValue.TabIndex = 17
        Me.lblMentorsAdvisorsValue.Text = "Dr. Lee Brandt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dr. Eng. Kim Hollis"
        '
        'lblInstitutionValue
        '
        Me.lblInstitutionValue.AutoSize = True
        Me.lblInstitutionValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstitutionValue.Location = New System.Drawing.Point(93, 182)
        Me.lblInstitutionValue.Name = "lblInstitutionValue"
        Me.lblInstitutionValue.Size = New System.Drawing.Size(44, 16)
        Me.lblInstitutionValue.TabIndex = 18
        Me.lblInstitutionValue.Text = "NFIT"
        '
        'picBototo
        '
        Me.picBototo.BackColor = System.Drawing.Color.Transparent
        Me.picBototo.BackgroundImage = CType(resources.GetObject("picBototo.BackgroundImage"), System.Drawing.Image)
        Me.picBototo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBototo.Location = New System.Drawing.Point(212, 12)
        Me.picBototo.Name = "picBototo"
        Me.picBototo.Size = New System.Drawing.Size(69, 107)
        Me.picBototo.TabIndex = 19
        Me.picBototo.TabStop = False
        '
        'CreditsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 272)
        Me.Controls.Add(Me.picBototo)
        Me.Controls.Add(Me.lblInstitutionValue)
        Me.Controls.Add(Me.lblMentorsAdvisorsValue)
        Me.Controls.Add(Me.lblDeveloperValue)
        Me.Controls.Add(Me.lblVersionValue)
        Me.Controls.Add(Me.lblInstitution)
        Me.Controls.Add(Me.lblLogoDesignerValue)
        Me.Controls.Add(Me.lblProjectCreatorValue)
        Me.Controls.Add(Me.lblMentorsAdvisors)
        Me.Controls.Add(Me.lblLogoDesigner)
        Me.Controls.Add(Me.lblProjectCreator)
        Me.Controls.Add(Me.lblDeveloper)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCredits)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CreditsForm"
        Me.Text = "Credits"
        CType(Me.picBototo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCredits As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDeveloper As System.Windows.Forms.Label
    Friend WithEvents lblProjectCreator As System.Windows.Forms.Label
    Friend WithEvents lblLogoDesigner As System.Windows.Forms.Label
    Friend WithEvents lblMentorsAdvisors As System.Windows.Forms.Label
    Friend WithEvents lblProjectCreatorValue As System.Windows.Forms.Label
    Friend WithEvents lblLogoDesignerValue As System.Windows.Forms.Label
    Friend WithEvents lblInstitution As System.Windows.Forms.Label
    Friend WithEvents lblVersionValue As System.Windows.Forms.Label
    Friend WithEvents lblDeveloperValue As System.Windows.Forms.Label
    Friend WithEvents lblMentorsAdvisorsValue As System.Windows.Forms.Label
    Friend WithEvents lblInstitutionValue As System.Windows.Forms.Label
    Friend WithEvents picBototo As System.Windows.Forms.PictureBox
End Class

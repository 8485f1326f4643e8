<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartForm))
        Me.cbToExcel = New System.Windows.Forms.CheckBox()
        Me.gbOutput = New System.Windows.Forms.GroupBox()
        Me.cbToTxt = New System.Windows.Forms.CheckBox()
        Me.gbURLs = New System.Windows.Forms.GroupBox()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.btnSubmitPreferences = New System.Windows.Forms.Button()
        Me.lblBotPreferences = New System.Windows.Forms.Label()
        Me.btnCredits = New System.Windows.Forms.Button()
        Me.picBototo = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gbOutput.SuspendLayout()
        CType(Me.picBototo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbToExcel
        '
        Me.cbToExcel.AutoSize = True
        Me.cbToExcel.Checked = True
        Me.cbToExcel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbToExcel.Location = New System.Drawing.Point(19, 66)
        Me.cbToExcel.Name = "cbToExcel"
        Me.cbToExcel.Size = New System.Drawing.Size(68, 17)
        Me.cbToExcel.TabIndex = 5
        Me.cbToExcel.Text = "To Excel"
        Me.cbToExcel.UseVisualStyleBackColor = True
        '
        'gbOutput
        '
        Me.gbOutput.Controls.Add(Me.cbToTxt)
        Me.gbOutput.Controls.Add(Me.cbToExcel)
        Me.gbOutput.Location = New System.Drawing.Point(126, 29)
        Me.gbOutput.Name = "gbOutput"
        Me.gbOutput.Size = New System.Drawing.Size(113, 105)
        Me.gbOutput.TabIndex = 2
        Me.gbOutput.TabStop = False
        Me.gbOutput.Text = "Output results"
        '
        'cbToTxt
        '
        Me.cbToTxt.AutoSize = True
        Me.cbToTxt.Checked = True
        Me.cbToTxt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbToTxt.Location = New System.Drawing.Point(19, 32)
        Me.cbToTxt.Name = "cbToTxt"
        Me.cbToTxt.Size = New System.Drawing.Size(83, 17)
        Me.cbToTxt.TabIndex = 6
        Me.cbToTxt.Text = "To Notepad"
        Me.cbToTxt.UseVisualStyleBackColor = True
        '
        'gbURLs
        '
        Me.gbURLs.BackColor = System.Drawing.Color.Transparent
        Me.gbURLs.Location = New System.Drawing.Point(7, 140)
        Me.gbURLs.Name = "gbURLs"
        Me.gbURLs.Size = New System.Drawing.Size(335, 83)
        Me.gbURLs.TabIndex = 0
        Me.gbURLs.TabStop = False
        Me.gbURLs.Text = "Website"
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(23, 166)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(69, 13)
        Me.lblURL.TabIndex = 1
        Me.lblURL.Text = "Site Address:"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(26, 188)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(300, 20)
        Me.txtURL.TabIndex = 0
        '
        'btnSubmitPreferences
        '
        Me.btnSubmitPreferences.Location = New System.Drawing.Point(135, 237)
        Me.btnSubmitPreferences.Name = "btnSubmitPreferences"
        Me.btnSubmitPreferences.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmitPreferences.TabIndex = 1
        Me.btnSubmitPreferences.Text = "Submit"
        Me.btnSubmitPreferences.UseVisualStyleBackColor = True
        '
        'lblBotPreferences
        '
        Me.lblBotPreferences.AutoSize = True
        Me.lblBotPreferences.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBotPreferences.Location = New System.Drawing.Point(10, 29)
        Me.lblBotPreferences.Name = "lblBotPreferences"
        Me.lblBotPreferences.Size = New System.Drawing.Size(106, 40)
        Me.lblBotPreferences.TabIndex = 5
        Me.lblBotPreferences.Text = "Bot Search" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Preferences"
        '
        'btnCredits
        '
        Me.btnCredits.Location = New System.Drawing.Point(262, 237)
        Me.btnCredits.Name = "btnCredits"
        Me.btnCredits.Size = New System.Drawing.Size(75, 23)
        Me.btnCredits.TabIndex = 6
        Me.btnCredits.Text = "Credits"
        Me.btnCredits.UseVisualStyleBackColor = True
        '
        'picBototo
        '
        Me.picBototo.BackColor = System.Drawing.Color.Transparent
        Me.picBototo.BackgroundImage = CType(resources.GetObject("picBototo.BackgroundImage"), System.Drawing.Image)
        Me.picBototo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBototo.Location = New System.Drawing.Point(239, 1)
        Me.picBototo.Name = "picBototo"
        Me.picBototo.Size = New System.Drawing.Size(94, 145)
        Me.picBototo.TabIndex = 7
        Me.picBototo.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(12, 237)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(75, 23)
        Me.btnHelp.TabIndex = 8
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'StartForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 272)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.picBototo)
        Me.Controls.Add(Me.btnCredits)
        Me.Controls.Add(Me.lblBotPreferences)
        Me.Controls.Add(Me.btnSubmitPreferences)
        Me.Controls.Add(Me.gbOutput)
        Me.Controls.Add(Me.gbURLs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "StartForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bot-oto"
        Me.gbOutput.ResumeLayout(False)
        Me.gbOutput.PerformLayout()
        CType(Me.picBototo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOutput As System.Windows.Forms.GroupBox
    Friend WithEvents gbURLs As System.Windows.Forms.GroupBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmitPreferences As System.Windows.Forms.Button
    Friend WithEvents lblBotPreferences As System.Windows.Forms.Label
    Public WithEvents cbToExcel As System.Windows.Forms.CheckBox
    Public WithEvents cbToTxt As System.Windows.Forms.CheckBox
    Friend WithEvents btnCredits As System.Windows.Forms.Button
    Friend WithEvents picBototo As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HelpForm))
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.lblInstructionsText = New System.Windows.Forms.Label()
        Me.lblDisclaimer = New System.Windows.Forms.Label()
        Me.lblDisclaimerText = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblInstructions
        '
        Me.lblInstructions.AutoSize = True
        Me.lblInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.Location = New System.Drawing.Point(12, 12)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(104, 20)
        Me.lblInstructions.TabIndex = 7
        Me.lblInstructions.Text = "Instructions"
        '
        'lblInstructionsText
        '
        Me.lblInstructionsText.AutoEllipsis = True
        Me.lblInstructionsText.AutoSize = True
        Me.lblInstructionsText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructionsText.Location = New System.Drawing.Point(12, 39)
        Me.lblInstructionsText.Name = "lblInstructionsText"
        Me.lblInstructionsText.Size = New System.Drawing.Size(315, 91)
        Me.lblInstructionsText.TabIndex = 12
        Me.lblInstructionsText.Text = resources.GetString("lblInstructionsText.Text")
        Me.lblInstructionsText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDisclaimer
        '
        Me.lblDisclaimer.AutoSize = True
        Me.lblDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisclaimer.Location = New System.Drawing.Point(12, 144)
        Me.lblDisclaimer.Name = "lblDisclaimer"
        Me.lblDisclaimer.Size = New System.Drawing.Size(92, 20)
        Me.lblDisclaimer.TabIndex = 13
        Me.lblDisclaimer.Text = "Disclaimer"
        '
        'lblDisclaimerText
        '
        Me.lblDisclaimerText.AutoEllipsis = True
        Me.lblDisclaimerText.AutoSize = True
        Me.lblDisclaimerText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisclaimerText.Location = New System.Drawing.Point(12, 171)
        Me.lblDisclaimerText.Name = "lblDisclaimerText"
        Me.lblDisclaimerText.Size = New System.Drawing.Size(325, 91)
        Me.lblDisclaimerText.TabIndex = 14
        Me.lblDisclaimerText.Text = resources.GetString("lblDisclaimerText.Text")
        Me.lblDisclaimerText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 272)
        Me.Controls.Add(Me.lblDisclaimerText)
        Me.Controls.Add(Me.lblDisclaimer)
        Me.Controls.Add(Me.lblInstructionsText)
        Me.Controls.Add(Me.lblInstructions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "HelpForm"
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblInstructionsText As System.Windows.Forms.Label
    Friend WithEvents lblDisclaimer As System.Windows.Forms.Label
    Friend WithEvents lblDisclaimerText As System.Windows.Forms.Label
End Class

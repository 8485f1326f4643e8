<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataSelectionForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataSelectionForm))
        Me.lblDataSelection = New System.Windows.Forms.Label()
        Me.gbSearchFiltering = New System.Windows.Forms.GroupBox()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.lblKeywordExp = New System.Windows.Forms.Label()
        Me.txtKeywordExp = New System.Windows.Forms.TextBox()
        Me.btnSubmitKeywordExp = New System.Windows.Forms.Button()
        Me.sfdSaveToExcel = New System.Windows.Forms.SaveFileDialog()
        Me.sfdSaveToText = New System.Windows.Forms.SaveFileDialog()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.picBototo = New System.Windows.Forms.PictureBox()
        Me.gbSearchFiltering.SuspendLayout()
        CType(Me.picBototo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDataSelection
        '
        Me.lblDataSelection.AutoSize = True
        Me.lblDataSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataSelection.Location = New System.Drawing.Point(10, 29)
        Me.lblDataSelection.Name = "lblDataSelection"
        Me.lblDataSelection.Size = New System.Drawing.Size(125, 20)
        Me.lblDataSelection.TabIndex = 6
        Me.lblDataSelection.Text = "Data selection"
        '
        'gbSearchFiltering
        '
        Me.gbSearchFiltering.BackColor = System.Drawing.Color.Transparent
        Me.gbSearchFiltering.Controls.Add(Me.lblInstructions)
        Me.gbSearchFiltering.Location = New System.Drawing.Point(7, 102)
        Me.gbSearchFiltering.Name = "gbSearchFiltering"
        Me.gbSearchFiltering.Size = New System.Drawing.Size(330, 120)
        Me.gbSearchFiltering.TabIndex = 7
        Me.gbSearchFiltering.TabStop = False
        Me.gbSearchFiltering.Text = "Search filtering"
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(16, 25)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(308, 27)
        Me.lblInstructions.TabIndex = 8
        Me.lblInstructions.Text = "Please insert an exact keyword or expression that is present in one of the needed" & _
    " sections." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblKeywordExp
        '
        Me.lblKeywordExp.AutoSize = True
        Me.lblKeywordExp.Location = New System.Drawing.Point(50, 166)
        Me.lblKeywordExp.Name = "lblKeywordExp"
        Me.lblKeywordExp.Size = New System.Drawing.Size(104, 13)
        Me.lblKeywordExp.TabIndex = 1
        Me.lblKeywordExp.Text = "Keyword/Expression"
        '
        'txtKeywordExp
        '
        Me.txtKeywordExp.Location = New System.Drawing.Point(53, 188)
        Me.txtKeywordExp.Name = "txtKeywordExp"
        Me.txtKeywordExp.Size = New System.Drawing.Size(240, 20)
        Me.txtKeywordExp.TabIndex = 0
        '
        'btnSubmitKeywordExp
        '
        Me.btnSubmitKeywordExp.Location = New System.Drawing.Point(135, 237)
        Me.btnSubmitKeywordExp.Name = "btnSubmitKeywordExp"
        Me.btnSubmitKeywordExp.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmitKeywordExp.TabIndex = 8
        Me.btnSubmitKeywordExp.Text = "Submit"
        Me.btnSubmitKeywordExp.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(262, 237)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 9
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'picBototo
        '
        Me.picBototo.BackColor = System.Drawing.Color.Transparent
        Me.picBototo.BackgroundImage = CType(resources.GetObject("picBototo.BackgroundImage"), System.Drawing.Image)
        Me.picBototo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBototo.Location = New System.Drawing.Point(250, 1)
        Me.picBototo.Name = "picBototo"
        Me.picBototo.Size = New System.Drawing.Size(69, 107)
        Me.picBototo.TabIndex = 10
        Me.picBototo.TabStop = False
        '
        'DataSelectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 272)
        Me.Controls.Add(Me.picBototo)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.txtKeywordExp)
        Me.Controls.Add(Me.btnSubmitKeywordExp)
        Me.Controls.Add(Me.lblKeywordExp)
        Me.Controls.Add(Me.gbSearchFiltering)
        Me.Controls.Add(Me.lblDataSelection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DataSelectionForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Selection"
        Me.gbSearchFiltering.ResumeLayout(False)
        CType(Me.picBototo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDataSelection As System.Windows.Forms.Label
    Friend WithEvents gbSearchFiltering As System.Windows.Forms.GroupBox
    Friend WithEvents lblKeywordExp As System.Windows.Forms.Label
    Friend WithEvents txtKeywordExp As System.Windows.Forms.TextBox
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents btnSubmitKeywordExp As System.Windows.Forms.Button
    Public WithEvents sfdSaveToExcel As System.Windows.Forms.SaveFileDialog
    Friend WithEvents sfdSaveToText As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents picBototo As System.Windows.Forms.PictureBox
End Class

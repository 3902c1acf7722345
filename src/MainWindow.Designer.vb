<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GeneralFirstBox = New SettingBox
        Me.GeneralSecondBox = New SettingBox
        Me.GroupOneCheck = New SettingCheck
        Me.GroupOneAFirstBox = New SettingBox
        Me.GroupOneASecondBox = New SettingBox
        Me.GroupOneBFirstBox = New SettingBox
        Me.GroupOneBSecondBox = New SettingBox
        Me.GroupTwoCheck = New SettingCheck
        Me.GroupTwoAFirstBox = New SettingBox
        Me.GroupTwoASecondBox = New SettingBox
        Me.GroupTwoBFirstBox = New SettingBox
        Me.GroupTwoBSecondBox = New SettingBox
        Me.GroupTwoAlternativeButton = New System.Windows.Forms.Button
        Me.GroupThreeCheck = New SettingCheck
        Me.GroupThreeFirstBox = New SettingBox
        Me.GroupThreeSecondBox = New SettingBox
        Me.OptionOneCheck = New SettingCheck
        Me.OptionTwoCheck = New SettingCheck
        Me.StartButton = New System.Windows.Forms.Button
        Me.StatusPanel = New System.Windows.Forms.Panel
        Me.NoRecordsLabel = New System.Windows.Forms.Label
        Me.RecordListView = New TileContainer
        Me.SuspendLayout()
        '
        'GeneralFirstBox
        '
        Me.GeneralFirstBox.Location = New System.Drawing.Point(12, 12)
        Me.GeneralFirstBox.Name = "GeneralFirstBox"
        Me.GeneralFirstBox.Size = New System.Drawing.Size(147, 20)
        Me.GeneralFirstBox.TabIndex = 0
        '
        'GeneralSecondBox
        '
        Me.GeneralSecondBox.Location = New System.Drawing.Point(171, 12)
        Me.GeneralSecondBox.Name = "GeneralSecondBox"
        Me.GeneralSecondBox.Size = New System.Drawing.Size(147, 20)
        Me.GeneralSecondBox.TabIndex = 1
        '
        'GroupOneCheck
        '
        Me.GroupOneCheck.Location = New System.Drawing.Point(12, 44)
        Me.GroupOneCheck.Name = "GroupOneCheck"
        Me.GroupOneCheck.Size = New System.Drawing.Size(140, 17)
        Me.GroupOneCheck.TabIndex = 2
        Me.GroupOneCheck.Text = "Group one"
        '
        'GroupOneAFirstBox
        '
        Me.GroupOneAFirstBox.Location = New System.Drawing.Point(30, 68)
        Me.GroupOneAFirstBox.Name = "GroupOneAFirstBox"
        Me.GroupOneAFirstBox.Size = New System.Drawing.Size(129, 20)
        Me.GroupOneAFirstBox.TabIndex = 3
        '
        'GroupOneASecondBox
        '
        Me.GroupOneASecondBox.Location = New System.Drawing.Point(171, 68)
        Me.GroupOneASecondBox.Name = "GroupOneASecondBox"
        Me.GroupOneASecondBox.Size = New System.Drawing.Size(147, 20)
        Me.GroupOneASecondBox.TabIndex = 4
        '
        'GroupOneBFirstBox
        '
        Me.GroupOneBFirstBox.Location = New System.Drawing.Point(30, 94)
        Me.GroupOneBFirstBox.Name = "GroupOneBFirstBox"
        Me.GroupOneBFirstBox.Size = New System.Drawing.Size(129, 20)
        Me.GroupOneBFirstBox.TabIndex = 5
        '
        'GroupOneBSecondBox
        '
        Me.GroupOneBSecondBox.Location = New System.Drawing.Point(171, 94)
        Me.GroupOneBSecondBox.Name = "GroupOneBSecondBox"
        Me.GroupOneBSecondBox.Size = New System.Drawing.Size(147, 20)
        Me.GroupOneBSecondBox.TabIndex = 6
        '
        'GroupTwoCheck
        '
        Me.GroupTwoCheck.Location = New System.Drawing.Point(12, 126)
        Me.GroupTwoCheck.Name = "GroupTwoCheck"
        Me.GroupTwoCheck.Size = New System.Drawing.Size(140, 17)
        Me.GroupTwoCheck.TabIndex = 7
        Me.GroupTwoCheck.Text = "Group two"
        '
        'GroupTwoAFirstBox
        '
        Me.GroupTwoAFirstBox.Location = New System.Drawing.Point(30, 150)
        Me.GroupTwoAFirstBox.Name = "GroupTwoAFirstBox"
        Me.GroupTwoAFirstBox.Size = New System.Drawing.Size(129, 20)
        Me.GroupTwoAFirstBox.TabIndex = 8
        '
        'GroupTwoASecondBox
        '
        Me.GroupTwoASecondBox.Location = New System.Drawing.Point(171, 150)
        Me.GroupTwoASecondBox.Name = "GroupTwoASecondBox"
        Me.GroupTwoASecondBox.Size = New System.Drawing.Size(147, 20)
        Me.GroupTwoASecondBox.TabIndex = 9
        '
        'GroupTwoBFirstBox
        '
        Me.GroupTwoBFirstBox.Location = New System.Drawing.Point(30, 176)
        Me.GroupTwoBFirstBox.Name = "GroupTwoBFirstBox"
        Me.GroupTwoBFirstBox.Size = New System.Drawing.Size(129, 20)
        Me.GroupTwoBFirstBox.TabIndex = 10
        '
        'GroupTwoBSecondBox
        '
        Me.GroupTwoBSecondBox.Location = New System.Drawing.Point(171, 176)
        Me.GroupTwoBSecondBox.Name = "GroupTwoBSecondBox"
        Me.GroupTwoBSecondBox.Size = New System.Drawing.Size(147, 20)
        Me.GroupTwoBSecondBox.TabIndex = 11
        '
        'GroupTwoAlternativeButton
        '
        Me.GroupTwoAlternativeButton.Location = New System.Drawing.Point(171, 122)
        Me.GroupTwoAlternativeButton.Name = "GroupTwoAlternativeButton"
        Me.GroupTwoAlternativeButton.Size = New System.Drawing.Size(147, 23)
        Me.GroupTwoAlternativeButton.TabIndex = 12
        Me.GroupTwoAlternativeButton.Text = "Alternative"
        '
        'GroupThreeCheck
        '
        Me.GroupThreeCheck.Location = New System.Drawing.Point(12, 208)
        Me.GroupThreeCheck.Name = "GroupThreeCheck"
        Me.GroupThreeCheck.Size = New System.Drawing.Size(140, 17)
        Me.GroupThreeCheck.TabIndex = 13
        Me.GroupThreeCheck.Text = "Group three"
        '
        'GroupThreeFirstBox
        '
        Me.GroupThreeFirstBox.Location = New System.Drawing.Point(30, 232)
        Me.GroupThreeFirstBox.Name = "GroupThreeFirstBox"
        Me.GroupThreeFirstBox.Size = New System.Drawing.Size(129, 20)
        Me.GroupThreeFirstBox.TabIndex = 14
        '
        'GroupThreeSecondBox
        '
        Me.GroupThreeSecondBox.Location = New System.Drawing.Point(171, 232)
        Me.GroupThreeSecondBox.Name = "GroupThreeSecondBox"
        Me.GroupThreeSecondBox.Size = New System.Drawing.Size(147, 20)
        Me.GroupThreeSecondBox.TabIndex = 15
        '
        'OptionOneCheck
        '
        Me.OptionOneCheck.Location = New System.Drawing.Point(12, 264)
        Me.OptionOneCheck.Name = "OptionOneCheck"
        Me.OptionOneCheck.Size = New System.Drawing.Size(140, 17)
        Me.OptionOneCheck.TabIndex = 16
        Me.OptionOneCheck.Text = "Option one"
        '
        'OptionTwoCheck
        '
        Me.OptionTwoCheck.Location = New System.Drawing.Point(171, 264)
        Me.OptionTwoCheck.Name = "OptionTwoCheck"
        Me.OptionTwoCheck.Size = New System.Drawing.Size(140, 17)
        Me.OptionTwoCheck.TabIndex = 17
        Me.OptionTwoCheck.Text = "Option two"
        '
        'StartButton
        '
        Me.StartButton.Location = New System.Drawing.Point(12, 294)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(306, 25)
        Me.StartButton.TabIndex = 18
        Me.StartButton.Text = "Start"
        '
        'StatusPanel
        '
        Me.StatusPanel.Location = New System.Drawing.Point(12, 325)
        Me.StatusPanel.Name = "StatusPanel"
        Me.StatusPanel.Size = New System.Drawing.Size(306, 6)
        Me.StatusPanel.TabIndex = 19
        Me.StatusPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.StatusPanel.Visible = False
        '
        'NoRecordsLabel
        '
        Me.NoRecordsLabel.Location = New System.Drawing.Point(12, 340)
        Me.NoRecordsLabel.Name = "NoRecordsLabel"
        Me.NoRecordsLabel.Size = New System.Drawing.Size(306, 20)
        Me.NoRecordsLabel.TabIndex = 20
        Me.NoRecordsLabel.Text = "No records yet"
        Me.NoRecordsLabel.Visible = False
        '
        'RecordListView
        '
        Me.RecordListView.Location = New System.Drawing.Point(12, 340)
        Me.RecordListView.Name = "RecordListView"
        Me.RecordListView.Size = New System.Drawing.Size(306, 302)
        Me.RecordListView.TabIndex = 21
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(330, 654)
        Me.Controls.Add(Me.GeneralFirstBox)
        Me.Controls.Add(Me.GeneralSecondBox)
        Me.Controls.Add(Me.GroupOneCheck)
        Me.Controls.Add(Me.GroupOneAFirstBox)
        Me.Controls.Add(Me.GroupOneASecondBox)
        Me.Controls.Add(Me.GroupOneBFirstBox)
        Me.Controls.Add(Me.GroupOneBSecondBox)
        Me.Controls.Add(Me.GroupTwoCheck)
        Me.Controls.Add(Me.GroupTwoAFirstBox)
        Me.Controls.Add(Me.GroupTwoASecondBox)
        Me.Controls.Add(Me.GroupTwoBFirstBox)
        Me.Controls.Add(Me.GroupTwoBSecondBox)
        Me.Controls.Add(Me.GroupTwoAlternativeButton)
        Me.Controls.Add(Me.GroupThreeCheck)
        Me.Controls.Add(Me.GroupThreeFirstBox)
        Me.Controls.Add(Me.GroupThreeSecondBox)
        Me.Controls.Add(Me.OptionOneCheck)
        Me.Controls.Add(Me.OptionTwoCheck)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.StatusPanel)
        Me.Controls.Add(Me.NoRecordsLabel)
        Me.Controls.Add(Me.RecordListView)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BonusMiner"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GeneralFirstBox As SettingBox
    Friend WithEvents GeneralSecondBox As SettingBox
    Friend WithEvents GroupOneCheck As SettingCheck
    Friend WithEvents GroupOneAFirstBox As SettingBox
    Friend WithEvents GroupOneASecondBox As SettingBox
    Friend WithEvents GroupOneBFirstBox As SettingBox
    Friend WithEvents GroupOneBSecondBox As SettingBox
    Friend WithEvents GroupTwoCheck As SettingCheck
    Friend WithEvents GroupTwoAFirstBox As SettingBox
    Friend WithEvents GroupTwoASecondBox As SettingBox
    Friend WithEvents GroupTwoBFirstBox As SettingBox
    Friend WithEvents GroupTwoBSecondBox As SettingBox
    Friend WithEvents GroupTwoAlternativeButton As System.Windows.Forms.Button
    Friend WithEvents GroupThreeCheck As SettingCheck
    Friend WithEvents GroupThreeFirstBox As SettingBox
    Friend WithEvents GroupThreeSecondBox As SettingBox
    Friend WithEvents OptionOneCheck As SettingCheck
    Friend WithEvents OptionTwoCheck As SettingCheck
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents StatusPanel As System.Windows.Forms.Panel
    Friend WithEvents NoRecordsLabel As System.Windows.Forms.Label
    Friend WithEvents RecordListView As TileContainer
End Class

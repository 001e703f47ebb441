<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShutdownForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShutdownForm))
        Me.GroupBoxConfig = New System.Windows.Forms.GroupBox()
        Me.CheckBoxRestart = New System.Windows.Forms.CheckBox()
        Me.LabelConfigTimeAndMin = New System.Windows.Forms.Label()
        Me.TimeHours = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxClosePrograms = New System.Windows.Forms.CheckBox()
        Me.TimeMinutes = New System.Windows.Forms.NumericUpDown()
        Me.GroupBoxInfo = New System.Windows.Forms.GroupBox()
        Me.LabelSeconds = New System.Windows.Forms.Label()
        Me.CountDown = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonStartCountdown = New System.Windows.Forms.Button()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.RadioButtonLangEnglish = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLangGerman = New System.Windows.Forms.RadioButton()
        Me.GroupBoxConfig.SuspendLayout()
        CType(Me.TimeHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxConfig
        '
        Me.GroupBoxConfig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxConfig.Controls.Add(Me.CheckBoxRestart)
        Me.GroupBoxConfig.Controls.Add(Me.LabelConfigTimeAndMin)
        Me.GroupBoxConfig.Controls.Add(Me.TimeHours)
        Me.GroupBoxConfig.Controls.Add(Me.CheckBoxClosePrograms)
        Me.GroupBoxConfig.Controls.Add(Me.TimeMinutes)
        Me.GroupBoxConfig.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxConfig.Name = "GroupBoxConfig"
        Me.GroupBoxConfig.Size = New System.Drawing.Size(240, 122)
        Me.GroupBoxConfig.TabIndex = 0
        Me.GroupBoxConfig.TabStop = False
        Me.GroupBoxConfig.Text = "Computer herunterfahren in"
        '
        'CheckBoxRestart
        '
        Me.CheckBoxRestart.AutoSize = True
        Me.CheckBoxRestart.Location = New System.Drawing.Point(6, 99)
        Me.CheckBoxRestart.Name = "CheckBoxRestart"
        Me.CheckBoxRestart.Size = New System.Drawing.Size(197, 17)
        Me.CheckBoxRestart.TabIndex = 12
        Me.CheckBoxRestart.Text = "Nach herunterfahren PC neu starten"
        Me.CheckBoxRestart.UseVisualStyleBackColor = True
        '
        'LabelConfigTimeAndMin
        '
        Me.LabelConfigTimeAndMin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelConfigTimeAndMin.Location = New System.Drawing.Point(6, 25)
        Me.LabelConfigTimeAndMin.Name = "LabelConfigTimeAndMin"
        Me.LabelConfigTimeAndMin.Size = New System.Drawing.Size(228, 13)
        Me.LabelConfigTimeAndMin.TabIndex = 11
        Me.LabelConfigTimeAndMin.Text = "Stunden     und     Minuten"
        Me.LabelConfigTimeAndMin.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TimeHours
        '
        Me.TimeHours.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TimeHours.Location = New System.Drawing.Point(39, 41)
        Me.TimeHours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.TimeHours.Name = "TimeHours"
        Me.TimeHours.Size = New System.Drawing.Size(74, 20)
        Me.TimeHours.TabIndex = 10
        Me.TimeHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeHours.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBoxClosePrograms
        '
        Me.CheckBoxClosePrograms.AutoSize = True
        Me.CheckBoxClosePrograms.Checked = True
        Me.CheckBoxClosePrograms.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxClosePrograms.Location = New System.Drawing.Point(6, 76)
        Me.CheckBoxClosePrograms.Name = "CheckBoxClosePrograms"
        Me.CheckBoxClosePrograms.Size = New System.Drawing.Size(148, 17)
        Me.CheckBoxClosePrograms.TabIndex = 5
        Me.CheckBoxClosePrograms.Text = "Herunterfahren erzwingen"
        Me.CheckBoxClosePrograms.UseVisualStyleBackColor = True
        '
        'TimeMinutes
        '
        Me.TimeMinutes.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TimeMinutes.Location = New System.Drawing.Point(130, 41)
        Me.TimeMinutes.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.TimeMinutes.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.TimeMinutes.Name = "TimeMinutes"
        Me.TimeMinutes.Size = New System.Drawing.Size(74, 20)
        Me.TimeMinutes.TabIndex = 2
        Me.TimeMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeMinutes.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'GroupBoxInfo
        '
        Me.GroupBoxInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInfo.Controls.Add(Me.LabelSeconds)
        Me.GroupBoxInfo.Enabled = False
        Me.GroupBoxInfo.Location = New System.Drawing.Point(12, 185)
        Me.GroupBoxInfo.Name = "GroupBoxInfo"
        Me.GroupBoxInfo.Size = New System.Drawing.Size(240, 40)
        Me.GroupBoxInfo.TabIndex = 1
        Me.GroupBoxInfo.TabStop = False
        Me.GroupBoxInfo.Text = "Zeit bis zum Shutdown"
        '
        'LabelSeconds
        '
        Me.LabelSeconds.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeconds.Location = New System.Drawing.Point(6, 16)
        Me.LabelSeconds.Name = "LabelSeconds"
        Me.LabelSeconds.Size = New System.Drawing.Size(228, 21)
        Me.LabelSeconds.TabIndex = 1
        Me.LabelSeconds.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CountDown
        '
        Me.CountDown.Interval = 1000
        '
        'ButtonStartCountdown
        '
        Me.ButtonStartCountdown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonStartCountdown.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonStartCountdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStartCountdown.Location = New System.Drawing.Point(12, 140)
        Me.ButtonStartCountdown.Name = "ButtonStartCountdown"
        Me.ButtonStartCountdown.Size = New System.Drawing.Size(240, 39)
        Me.ButtonStartCountdown.TabIndex = 2
        Me.ButtonStartCountdown.Text = "Countdown starten"
        Me.ButtonStartCountdown.UseVisualStyleBackColor = True
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "Shutdown Manager"
        '
        'RadioButtonLangEnglish
        '
        Me.RadioButtonLangEnglish.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButtonLangEnglish.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonLangEnglish.Location = New System.Drawing.Point(12, 231)
        Me.RadioButtonLangEnglish.Name = "RadioButtonLangEnglish"
        Me.RadioButtonLangEnglish.Size = New System.Drawing.Size(117, 26)
        Me.RadioButtonLangEnglish.TabIndex = 3
        Me.RadioButtonLangEnglish.Text = "English"
        Me.RadioButtonLangEnglish.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonLangEnglish.UseVisualStyleBackColor = True
        '
        'RadioButtonLangGerman
        '
        Me.RadioButtonLangGerman.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButtonLangGerman.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonLangGerman.Checked = True
        Me.RadioButtonLangGerman.Location = New System.Drawing.Point(135, 231)
        Me.RadioButtonLangGerman.Name = "RadioButtonLangGerman"
        Me.RadioButtonLangGerman.Size = New System.Drawing.Size(117, 26)
        Me.RadioButtonLangGerman.TabIndex = 4
        Me.RadioButtonLangGerman.TabStop = True
        Me.RadioButtonLangGerman.Text = "German"
        Me.RadioButtonLangGerman.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonLangGerman.UseVisualStyleBackColor = True
        '
        'ShutdownForm
        '
        Me.AcceptButton = Me.ButtonStartCountdown
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonStartCountdown
        Me.ClientSize = New System.Drawing.Size(264, 269)
        Me.Controls.Add(Me.RadioButtonLangGerman)
        Me.Controls.Add(Me.RadioButtonLangEnglish)
        Me.Controls.Add(Me.ButtonStartCountdown)
        Me.Controls.Add(Me.GroupBoxInfo)
        Me.Controls.Add(Me.GroupBoxConfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ShutdownForm"
        Me.Text = ".NET ShutMan 1.4"
        Me.GroupBoxConfig.ResumeLayout(False)
        Me.GroupBoxConfig.PerformLayout()
        CType(Me.TimeHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxConfig As System.Windows.Forms.GroupBox
    Friend WithEvents TimeMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxClosePrograms As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxInfo As System.Windows.Forms.GroupBox
    Friend WithEvents CountDown As System.Windows.Forms.Timer
    Friend WithEvents ButtonStartCountdown As System.Windows.Forms.Button
    Friend WithEvents LabelSeconds As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents LabelConfigTimeAndMin As System.Windows.Forms.Label
    Friend WithEvents TimeHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxRestart As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonLangEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLangGerman As System.Windows.Forms.RadioButton

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.label4 = New System.Windows.Forms.Label
        Me.resultBox = New System.Windows.Forms.TextBox
        Me.actionBox = New System.Windows.Forms.GroupBox
        Me.readButton = New System.Windows.Forms.Button
        Me.sequenceBox = New System.Windows.Forms.GroupBox
        Me.noRadio = New System.Windows.Forms.RadioButton
        Me.yesRadio = New System.Windows.Forms.RadioButton
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.convertingTimeText = New System.Windows.Forms.TextBox
        Me.convertingTimeLabel = New System.Windows.Forms.Label
        Me.channelSelectionBox = New System.Windows.Forms.GroupBox
        Me.diffRadio = New System.Windows.Forms.RadioButton
        Me.seRadio = New System.Windows.Forms.RadioButton
        Me.label3 = New System.Windows.Forms.Label
        Me.selectDeselectBox = New System.Windows.Forms.CheckBox
        Me.channel15 = New System.Windows.Forms.CheckBox
        Me.channel14 = New System.Windows.Forms.CheckBox
        Me.channel13 = New System.Windows.Forms.CheckBox
        Me.channel12 = New System.Windows.Forms.CheckBox
        Me.channel11 = New System.Windows.Forms.CheckBox
        Me.channel10 = New System.Windows.Forms.CheckBox
        Me.channel9 = New System.Windows.Forms.CheckBox
        Me.channel8 = New System.Windows.Forms.CheckBox
        Me.channel7 = New System.Windows.Forms.CheckBox
        Me.channel6 = New System.Windows.Forms.CheckBox
        Me.channel5 = New System.Windows.Forms.CheckBox
        Me.channel4 = New System.Windows.Forms.CheckBox
        Me.channel3 = New System.Windows.Forms.CheckBox
        Me.channel2 = New System.Windows.Forms.CheckBox
        Me.channel1 = New System.Windows.Forms.CheckBox
        Me.channel0 = New System.Windows.Forms.CheckBox
        Me.readWithoutInterruptWorker = New System.ComponentModel.BackgroundWorker
        Me.progressBar = New System.Windows.Forms.ProgressBar
        Me.StopButton = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Bipolar = New System.Windows.Forms.RadioButton
        Me.Unipolar = New System.Windows.Forms.RadioButton
        Me.actionBox.SuspendLayout()
        Me.sequenceBox.SuspendLayout()
        Me.channelSelectionBox.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(34, 204)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(37, 13)
        Me.label4.TabIndex = 13
        Me.label4.Text = "Result"
        '
        'resultBox
        '
        Me.resultBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.resultBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.resultBox.Location = New System.Drawing.Point(34, 220)
        Me.resultBox.Multiline = True
        Me.resultBox.Name = "resultBox"
        Me.resultBox.ReadOnly = True
        Me.resultBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.resultBox.Size = New System.Drawing.Size(609, 240)
        Me.resultBox.TabIndex = 12
        '
        'actionBox
        '
        Me.actionBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.actionBox.Controls.Add(Me.StopButton)
        Me.actionBox.Controls.Add(Me.readButton)
        Me.actionBox.Location = New System.Drawing.Point(427, 141)
        Me.actionBox.Name = "actionBox"
        Me.actionBox.Size = New System.Drawing.Size(216, 49)
        Me.actionBox.TabIndex = 11
        Me.actionBox.TabStop = False
        Me.actionBox.Text = "Action"
        '
        'readButton
        '
        Me.readButton.Location = New System.Drawing.Point(17, 16)
        Me.readButton.Name = "readButton"
        Me.readButton.Size = New System.Drawing.Size(75, 23)
        Me.readButton.TabIndex = 0
        Me.readButton.Text = "Read"
        Me.readButton.UseVisualStyleBackColor = True
        '
        'sequenceBox
        '
        Me.sequenceBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sequenceBox.Controls.Add(Me.noRadio)
        Me.sequenceBox.Controls.Add(Me.yesRadio)
        Me.sequenceBox.Controls.Add(Me.label2)
        Me.sequenceBox.Controls.Add(Me.label1)
        Me.sequenceBox.Controls.Add(Me.convertingTimeText)
        Me.sequenceBox.Controls.Add(Me.convertingTimeLabel)
        Me.sequenceBox.Location = New System.Drawing.Point(427, 12)
        Me.sequenceBox.Name = "sequenceBox"
        Me.sequenceBox.Size = New System.Drawing.Size(216, 123)
        Me.sequenceBox.TabIndex = 10
        Me.sequenceBox.TabStop = False
        Me.sequenceBox.Text = "Sequence"
        '
        'noRadio
        '
        Me.noRadio.AutoSize = True
        Me.noRadio.Location = New System.Drawing.Point(163, 46)
        Me.noRadio.Name = "noRadio"
        Me.noRadio.Size = New System.Drawing.Size(37, 17)
        Me.noRadio.TabIndex = 12
        Me.noRadio.TabStop = True
        Me.noRadio.Text = "no"
        Me.noRadio.UseVisualStyleBackColor = True
        '
        'yesRadio
        '
        Me.yesRadio.AutoSize = True
        Me.yesRadio.Location = New System.Drawing.Point(104, 46)
        Me.yesRadio.Name = "yesRadio"
        Me.yesRadio.Size = New System.Drawing.Size(41, 17)
        Me.yesRadio.TabIndex = 11
        Me.yesRadio.TabStop = True
        Me.yesRadio.Text = "yes"
        Me.yesRadio.UseVisualStyleBackColor = True
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(6, 48)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(67, 13)
        Me.label2.TabIndex = 10
        Me.label2.Text = "Use interrupt"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(160, 16)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(30, 13)
        Me.label1.TabIndex = 2
        Me.label1.Text = "usec"
        '
        'convertingTimeText
        '
        Me.convertingTimeText.Location = New System.Drawing.Point(104, 13)
        Me.convertingTimeText.Name = "convertingTimeText"
        Me.convertingTimeText.Size = New System.Drawing.Size(50, 20)
        Me.convertingTimeText.TabIndex = 1
        Me.convertingTimeText.Text = "2500"
        '
        'convertingTimeLabel
        '
        Me.convertingTimeLabel.AutoSize = True
        Me.convertingTimeLabel.Location = New System.Drawing.Point(6, 16)
        Me.convertingTimeLabel.Name = "convertingTimeLabel"
        Me.convertingTimeLabel.Size = New System.Drawing.Size(86, 13)
        Me.convertingTimeLabel.TabIndex = 0
        Me.convertingTimeLabel.Text = "Converting time :"
        '
        'channelSelectionBox
        '
        Me.channelSelectionBox.Controls.Add(Me.Panel1)
        Me.channelSelectionBox.Controls.Add(Me.diffRadio)
        Me.channelSelectionBox.Controls.Add(Me.seRadio)
        Me.channelSelectionBox.Controls.Add(Me.label3)
        Me.channelSelectionBox.Controls.Add(Me.selectDeselectBox)
        Me.channelSelectionBox.Controls.Add(Me.channel15)
        Me.channelSelectionBox.Controls.Add(Me.channel14)
        Me.channelSelectionBox.Controls.Add(Me.channel13)
        Me.channelSelectionBox.Controls.Add(Me.channel12)
        Me.channelSelectionBox.Controls.Add(Me.channel11)
        Me.channelSelectionBox.Controls.Add(Me.channel10)
        Me.channelSelectionBox.Controls.Add(Me.channel9)
        Me.channelSelectionBox.Controls.Add(Me.channel8)
        Me.channelSelectionBox.Controls.Add(Me.channel7)
        Me.channelSelectionBox.Controls.Add(Me.channel6)
        Me.channelSelectionBox.Controls.Add(Me.channel5)
        Me.channelSelectionBox.Controls.Add(Me.channel4)
        Me.channelSelectionBox.Controls.Add(Me.channel3)
        Me.channelSelectionBox.Controls.Add(Me.channel2)
        Me.channelSelectionBox.Controls.Add(Me.channel1)
        Me.channelSelectionBox.Controls.Add(Me.channel0)
        Me.channelSelectionBox.Location = New System.Drawing.Point(34, 12)
        Me.channelSelectionBox.Name = "channelSelectionBox"
        Me.channelSelectionBox.Size = New System.Drawing.Size(387, 189)
        Me.channelSelectionBox.TabIndex = 9
        Me.channelSelectionBox.TabStop = False
        Me.channelSelectionBox.Text = "Channels"
        '
        'diffRadio
        '
        Me.diffRadio.AutoSize = True
        Me.diffRadio.Location = New System.Drawing.Point(97, 161)
        Me.diffRadio.Name = "diffRadio"
        Me.diffRadio.Size = New System.Drawing.Size(48, 17)
        Me.diffRadio.TabIndex = 19
        Me.diffRadio.TabStop = True
        Me.diffRadio.Text = "DIFF"
        Me.diffRadio.UseVisualStyleBackColor = True
        '
        'seRadio
        '
        Me.seRadio.AutoSize = True
        Me.seRadio.Location = New System.Drawing.Point(97, 143)
        Me.seRadio.Name = "seRadio"
        Me.seRadio.Size = New System.Drawing.Size(39, 17)
        Me.seRadio.TabIndex = 18
        Me.seRadio.TabStop = True
        Me.seRadio.Text = "SE"
        Me.seRadio.UseVisualStyleBackColor = True
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(8, 145)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(60, 13)
        Me.label3.TabIndex = 17
        Me.label3.Text = "Input mode"
        '
        'selectDeselectBox
        '
        Me.selectDeselectBox.AutoSize = True
        Me.selectDeselectBox.Location = New System.Drawing.Point(11, 21)
        Me.selectDeselectBox.Name = "selectDeselectBox"
        Me.selectDeselectBox.Size = New System.Drawing.Size(116, 17)
        Me.selectDeselectBox.TabIndex = 16
        Me.selectDeselectBox.Text = "Select/Deselect all"
        Me.selectDeselectBox.UseVisualStyleBackColor = True
        '
        'channel15
        '
        Me.channel15.AutoSize = True
        Me.channel15.Location = New System.Drawing.Point(275, 113)
        Me.channel15.Name = "channel15"
        Me.channel15.Size = New System.Drawing.Size(80, 17)
        Me.channel15.TabIndex = 15
        Me.channel15.Text = "Channel 15"
        Me.channel15.UseVisualStyleBackColor = True
        '
        'channel14
        '
        Me.channel14.AutoSize = True
        Me.channel14.Location = New System.Drawing.Point(275, 90)
        Me.channel14.Name = "channel14"
        Me.channel14.Size = New System.Drawing.Size(80, 17)
        Me.channel14.TabIndex = 14
        Me.channel14.Text = "Channel 14"
        Me.channel14.UseVisualStyleBackColor = True
        '
        'channel13
        '
        Me.channel13.AutoSize = True
        Me.channel13.Location = New System.Drawing.Point(275, 67)
        Me.channel13.Name = "channel13"
        Me.channel13.Size = New System.Drawing.Size(80, 17)
        Me.channel13.TabIndex = 13
        Me.channel13.Text = "Channel 13"
        Me.channel13.UseVisualStyleBackColor = True
        '
        'channel12
        '
        Me.channel12.AutoSize = True
        Me.channel12.Location = New System.Drawing.Point(275, 44)
        Me.channel12.Name = "channel12"
        Me.channel12.Size = New System.Drawing.Size(80, 17)
        Me.channel12.TabIndex = 12
        Me.channel12.Text = "Channel 12"
        Me.channel12.UseVisualStyleBackColor = True
        '
        'channel11
        '
        Me.channel11.AutoSize = True
        Me.channel11.Location = New System.Drawing.Point(183, 113)
        Me.channel11.Name = "channel11"
        Me.channel11.Size = New System.Drawing.Size(80, 17)
        Me.channel11.TabIndex = 11
        Me.channel11.Text = "Channel 11"
        Me.channel11.UseVisualStyleBackColor = True
        '
        'channel10
        '
        Me.channel10.AutoSize = True
        Me.channel10.Location = New System.Drawing.Point(183, 90)
        Me.channel10.Name = "channel10"
        Me.channel10.Size = New System.Drawing.Size(80, 17)
        Me.channel10.TabIndex = 10
        Me.channel10.Text = "Channel 10"
        Me.channel10.UseVisualStyleBackColor = True
        '
        'channel9
        '
        Me.channel9.AutoSize = True
        Me.channel9.Location = New System.Drawing.Point(183, 67)
        Me.channel9.Name = "channel9"
        Me.channel9.Size = New System.Drawing.Size(74, 17)
        Me.channel9.TabIndex = 9
        Me.channel9.Text = "Channel 9"
        Me.channel9.UseVisualStyleBackColor = True
        '
        'channel8
        '
        Me.channel8.AutoSize = True
        Me.channel8.Location = New System.Drawing.Point(183, 44)
        Me.channel8.Name = "channel8"
        Me.channel8.Size = New System.Drawing.Size(74, 17)
        Me.channel8.TabIndex = 8
        Me.channel8.Text = "Channel 8"
        Me.channel8.UseVisualStyleBackColor = True
        '
        'channel7
        '
        Me.channel7.AutoSize = True
        Me.channel7.Location = New System.Drawing.Point(97, 113)
        Me.channel7.Name = "channel7"
        Me.channel7.Size = New System.Drawing.Size(74, 17)
        Me.channel7.TabIndex = 7
        Me.channel7.Text = "Channel 7"
        Me.channel7.UseVisualStyleBackColor = True
        '
        'channel6
        '
        Me.channel6.AutoSize = True
        Me.channel6.Location = New System.Drawing.Point(97, 90)
        Me.channel6.Name = "channel6"
        Me.channel6.Size = New System.Drawing.Size(74, 17)
        Me.channel6.TabIndex = 6
        Me.channel6.Text = "Channel 6"
        Me.channel6.UseVisualStyleBackColor = True
        '
        'channel5
        '
        Me.channel5.AutoSize = True
        Me.channel5.Location = New System.Drawing.Point(97, 67)
        Me.channel5.Name = "channel5"
        Me.channel5.Size = New System.Drawing.Size(74, 17)
        Me.channel5.TabIndex = 5
        Me.channel5.Text = "Channel 5"
        Me.channel5.UseVisualStyleBackColor = True
        '
        'channel4
        '
        Me.channel4.AutoSize = True
        Me.channel4.Location = New System.Drawing.Point(97, 44)
        Me.channel4.Name = "channel4"
        Me.channel4.Size = New System.Drawing.Size(74, 17)
        Me.channel4.TabIndex = 4
        Me.channel4.Text = "Channel 4"
        Me.channel4.UseVisualStyleBackColor = True
        '
        'channel3
        '
        Me.channel3.AutoSize = True
        Me.channel3.Location = New System.Drawing.Point(11, 113)
        Me.channel3.Name = "channel3"
        Me.channel3.Size = New System.Drawing.Size(74, 17)
        Me.channel3.TabIndex = 3
        Me.channel3.Text = "Channel 3"
        Me.channel3.UseVisualStyleBackColor = True
        '
        'channel2
        '
        Me.channel2.AutoSize = True
        Me.channel2.Location = New System.Drawing.Point(11, 90)
        Me.channel2.Name = "channel2"
        Me.channel2.Size = New System.Drawing.Size(74, 17)
        Me.channel2.TabIndex = 2
        Me.channel2.Text = "Channel 2"
        Me.channel2.UseVisualStyleBackColor = True
        '
        'channel1
        '
        Me.channel1.AutoSize = True
        Me.channel1.Location = New System.Drawing.Point(11, 67)
        Me.channel1.Name = "channel1"
        Me.channel1.Size = New System.Drawing.Size(74, 17)
        Me.channel1.TabIndex = 1
        Me.channel1.Text = "Channel 1"
        Me.channel1.UseVisualStyleBackColor = True
        '
        'channel0
        '
        Me.channel0.AutoSize = True
        Me.channel0.Location = New System.Drawing.Point(11, 44)
        Me.channel0.Name = "channel0"
        Me.channel0.Size = New System.Drawing.Size(74, 17)
        Me.channel0.TabIndex = 0
        Me.channel0.Text = "Channel 0"
        Me.channel0.UseVisualStyleBackColor = True
        '
        'progressBar
        '
        Me.progressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar.Location = New System.Drawing.Point(34, 466)
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(609, 24)
        Me.progressBar.TabIndex = 14
        '
        'StopButton
        '
        Me.StopButton.Location = New System.Drawing.Point(115, 16)
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Size = New System.Drawing.Size(75, 23)
        Me.StopButton.TabIndex = 2
        Me.StopButton.Text = "Stop"
        Me.StopButton.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Bipolar)
        Me.Panel1.Controls.Add(Me.Unipolar)
        Me.Panel1.Location = New System.Drawing.Point(173, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(138, 52)
        Me.Panel1.TabIndex = 22
        '
        'Bipolar
        '
        Me.Bipolar.AutoSize = True
        Me.Bipolar.Location = New System.Drawing.Point(10, 24)
        Me.Bipolar.Name = "Bipolar"
        Me.Bipolar.Size = New System.Drawing.Size(104, 17)
        Me.Bipolar.TabIndex = 20
        Me.Bipolar.TabStop = True
        Me.Bipolar.Text = "Bipolar -10V-10V"
        Me.Bipolar.UseVisualStyleBackColor = True
        '
        'Unipolar
        '
        Me.Unipolar.AutoSize = True
        Me.Unipolar.Location = New System.Drawing.Point(10, 6)
        Me.Unipolar.Name = "Unipolar"
        Me.Unipolar.Size = New System.Drawing.Size(105, 17)
        Me.Unipolar.TabIndex = 21
        Me.Unipolar.TabStop = True
        Me.Unipolar.Text = "Unipolar  0V-10V"
        Me.Unipolar.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(677, 503)
        Me.Controls.Add(Me.progressBar)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.resultBox)
        Me.Controls.Add(Me.actionBox)
        Me.Controls.Add(Me.sequenceBox)
        Me.Controls.Add(Me.channelSelectionBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "APCI-3120 - ReadMoreAnalogInput"
        Me.actionBox.ResumeLayout(False)
        Me.sequenceBox.ResumeLayout(False)
        Me.sequenceBox.PerformLayout()
        Me.channelSelectionBox.ResumeLayout(False)
        Me.channelSelectionBox.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents resultBox As System.Windows.Forms.TextBox
    Private WithEvents actionBox As System.Windows.Forms.GroupBox
    Private WithEvents readButton As System.Windows.Forms.Button
    Private WithEvents sequenceBox As System.Windows.Forms.GroupBox
    Private WithEvents noRadio As System.Windows.Forms.RadioButton
    Private WithEvents yesRadio As System.Windows.Forms.RadioButton
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents convertingTimeText As System.Windows.Forms.TextBox
    Private WithEvents convertingTimeLabel As System.Windows.Forms.Label
    Private WithEvents channelSelectionBox As System.Windows.Forms.GroupBox
    Private WithEvents diffRadio As System.Windows.Forms.RadioButton
    Private WithEvents seRadio As System.Windows.Forms.RadioButton
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents selectDeselectBox As System.Windows.Forms.CheckBox
    Private WithEvents channel15 As System.Windows.Forms.CheckBox
    Private WithEvents channel14 As System.Windows.Forms.CheckBox
    Private WithEvents channel13 As System.Windows.Forms.CheckBox
    Private WithEvents channel12 As System.Windows.Forms.CheckBox
    Private WithEvents channel11 As System.Windows.Forms.CheckBox
    Private WithEvents channel10 As System.Windows.Forms.CheckBox
    Private WithEvents channel9 As System.Windows.Forms.CheckBox
    Private WithEvents channel8 As System.Windows.Forms.CheckBox
    Private WithEvents channel7 As System.Windows.Forms.CheckBox
    Private WithEvents channel6 As System.Windows.Forms.CheckBox
    Private WithEvents channel5 As System.Windows.Forms.CheckBox
    Private WithEvents channel4 As System.Windows.Forms.CheckBox
    Private WithEvents channel3 As System.Windows.Forms.CheckBox
    Private WithEvents channel2 As System.Windows.Forms.CheckBox
    Private WithEvents channel1 As System.Windows.Forms.CheckBox
    Private WithEvents channel0 As System.Windows.Forms.CheckBox
    Friend WithEvents readWithoutInterruptWorker As System.ComponentModel.BackgroundWorker
    Private WithEvents progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Bipolar As System.Windows.Forms.RadioButton
    Friend WithEvents Unipolar As System.Windows.Forms.RadioButton

End Class

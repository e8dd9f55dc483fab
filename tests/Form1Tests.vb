' Forms on two test threads at once crash the test host.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as a user does, on the board stand-in stubs/PCI3120_NET.
Public Class Form1Tests
    Implements IDisposable

    ' Volts of inputs 0 to 13. SE, unipolar: channel 2 reads 2 V (819), channel 5 6 V (2457).
    ' DIFF, bipolar: channel 2 reads 2 - (-4) = 6 V (3276), channel 5 6 - 8 = -2 V (1638).
    Private Const Inputs As String = "0;0;2;0;0;6;0;0;0;0;-4;0;0;8"
    ''' <summary>
    ''' Joins the expected lines of resultBox, so each line the form writes is compared with its
    ''' trailing line break.
    ''' </summary>
    Private Shared ReadOnly nl As String = Environment.NewLine
    Private ReadOnly form As Form1
    Private ReadOnly messages As New List(Of String)
    Private ReadOnly dismisser As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub New()
        Environment.SetEnvironmentVariable("PCI3120_INPUTS", Inputs)
        ' Ticks inside a message box's own loop: notes its text and closes it.
        AddHandler dismisser.Tick, AddressOf DismissMessageBoxes
        ' Started before the form exists, so a message box raised while the form opens or shows is
        ' still recorded and closed.
        dismisser.Start()
        form = New Form1()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not form.IsDisposed Then
            form.Close()
        End If
        dismisser.Dispose()
    End Sub

    <Fact>
    Public Sub StartOpensTheBoard()
        Assert.True(form.Visible)
        Assert.Empty(messages)
        Assert.True(Find(Of Button)("readButton").Enabled)
        Assert.False(Find(Of Button)("StopButton").Enabled)
    End Sub

    <Fact>
    Public Sub StartFailsWhileAnotherWindowHoldsTheInterruptRoutine()
        Dim second As New Form1()
        second.Show()
        ' Waits with messages running, since the form may close itself or hide after its error box
        ' is dismissed.
        Assert.True(WaitFor(Function() second.IsDisposed OrElse Not second.Visible))
        Assert.Equal("Error 1 in SetBoardIntRoutine", messages(0))
    End Sub

    <Fact>
    Public Sub CloseRemovesTheInterruptRoutine()
        ' The reopened form can install the routine only if closing this form has cleared the
        ' shared flag; otherwise SetBoardIntRoutine returns 1 and a message is recorded.
        form.Close()
        Dim reopened As New Form1()
        reopened.Show()
        Assert.True(reopened.Visible)
        Assert.Empty(messages)
        reopened.Close()
    End Sub

    <Fact>
    Public Sub SelectDeselectAllTicksAndClearsEveryChannel()
        Dim box As CheckBox = Find(Of CheckBox)("selectDeselectBox")
        box.Checked = True
        Assert.All(Channels(0, 15), Sub(channel) Assert.True(channel.Checked))
        box.Checked = False
        Assert.All(Channels(0, 15), Sub(channel) Assert.False(channel.Checked))
    End Sub

    <Fact>
    Public Sub InputModeEnablesOrClearsAndDisablesChannels8To15()
        Tick(7, 8, 15)
        Choose("diffRadio")
        ' Asserting that neither flag is set means each of channels 8 to 15 is both unchecked and
        ' disabled.
        Assert.All(Channels(8, 15), Sub(channel) Assert.False(channel.Checked OrElse channel.Enabled))
        Assert.True(Channels(7, 7)(0).Checked)
        Choose("seRadio")
        Assert.All(Channels(8, 15), Sub(channel) Assert.True(channel.Enabled))
    End Sub

    <Fact>
    Public Sub ReadWithInterruptShowsTheCodesOfTheCheckedChannels()
        Tick(2, 5)
        Choose("seRadio")
        Choose("Unipolar")
        Choose("yesRadio")
        Click("readButton")
        Assert.True(WaitFor(Function() ResultText() <> ""))
        ' Unipolar codes are Round(volts / 10 × 4095), so 2 V gives 819 and 6 V gives 2457.
        Assert.Equal("Interrupt" & nl & "Channel 2 = 819" & nl & "Channel 5 = 2457" & nl, ResultText())
        Assert.True(Find(Of Button)("readButton").Enabled)

        Click("StopButton")
        Choose("diffRadio")
        Choose("Bipolar")
        Click("readButton")
        Assert.True(WaitFor(Function() ResultText() <> ""))
        ' Bipolar codes are Round((volts + 10) / 20 × 4095): 6 V gives 16 / 20 × 4095 = 3276 and
        ' -2 V gives 8 / 20 × 4095 = 1638.
        Assert.Equal("Interrupt" & nl & "Channel 2 = 3276" & nl & "Channel 5 = 1638" & nl, ResultText())
    End Sub

    <Fact>
    Public Sub ReadWithoutInterruptRepeatsUntilStop()
        Tick(2, 5)
        Choose("seRadio")
        Choose("Unipolar")
        Choose("noRadio")
        ' A read of the two channels takes 2 x 32767 us, so Stop comes while the loop reads.
        Find(Of TextBox)("convertingTimeText").Text = "32767"
        Click("readButton")
        Dim readings As String = "Channel 2 = 819" & nl & "Channel 5 = 2457" & nl
        Assert.True(WaitFor(Function() ResultText() = readings))
        Assert.False(Find(Of Button)("readButton").Enabled)
        ' The loop writes the box again after it is cleared.
        Find(Of TextBox)("resultBox").Text = ""
        Assert.True(WaitFor(Function() ResultText() = readings))

        Click("StopButton")
        ' Read comes back only when the loop has ended, so it can't start the worker while busy.
        Assert.False(Find(Of Button)("readButton").Enabled)
        Assert.True(WaitFor(Function() Find(Of Button)("readButton").Enabled))
        Assert.Equal("", ResultText())
        Assert.True(Find(Of GroupBox)("channelSelectionBox").Enabled)
        Assert.True(Find(Of GroupBox)("sequenceBox").Enabled)
    End Sub

    <Fact>
    Public Sub BoardErrorDuringReadIsShown()
        Choose("diffRadio")
        Choose("Unipolar")
        Choose("yesRadio")
        ' Also ticks channels 8 to 15, which DIFF disabled and the board refuses in DIFF.
        Find(Of CheckBox)("selectDeselectBox").Checked = True
        Click("readButton")
        Assert.Equal("ReadMoreAnalogInputs error : 2", ResultText())
        Assert.True(Find(Of Button)("readButton").Enabled)

        Click("StopButton")
        Choose("noRadio")
        Click("readButton")
        Assert.True(WaitFor(Function() ResultText() <> ""))
        ' Only runs messages for 300 ms. The next line then checks that the repeating loop left
        ' the single error text rather than appending to it.
        WaitFor(Function() False, 300)
        Assert.Equal("ReadMoreAnalogInputs error : 2", ResultText())
        Click("StopButton")
    End Sub

    <Fact>
    Public Sub ReadChecksItsInputsBeforeReading()
        AssertReadRefused("Select at least one channel")
        Tick(0)
        AssertReadRefused("Please choose the input mode")
        Choose("seRadio")
        AssertReadRefused("Please choose the interrupt mode")
        Choose("yesRadio")
        AssertReadRefused("Please choose the polar mode")
        Choose("Unipolar")
        Dim time As TextBox = Find(Of TextBox)("convertingTimeText")
        time.Text = "ten"
        AssertReadRefused("Converting time : invalid value")
        time.Text = "9"
        ' Both messages are expected, in this order, for an out-of-range number; 32768 also goes
        ' past the UShort range the board takes.
        AssertReadRefused("Please set the converting time between 10 and 32767", "Converting time : invalid value")
        time.Text = "32768"
        AssertReadRefused("Please set the converting time between 10 and 32767", "Converting time : invalid value")
    End Sub

    Private Sub AssertReadRefused(ParamArray expected() As String)
        messages.Clear()
        Click("readButton")
        ' The comparison is ordered, so it checks the sequence of message boxes as well as their
        ' texts.
        Assert.Equal(expected, messages)
        Assert.Equal("", ResultText())
        Assert.True(Find(Of Button)("readButton").Enabled)
        Assert.False(Find(Of Button)("StopButton").Enabled)
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' Searches nested containers too and takes the first match; an unknown name throws because
        ' the array is empty.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Function Channels(ByVal first As Integer, ByVal last As Integer) As CheckBox()
        ' Builds the names channelN for each N from first to last inclusive: Channels(8, 15) gives
        ' eight boxes, channel8 to channel15.
        Return Enumerable.Range(first, last - first + 1).Select(Function(i) Find(Of CheckBox)("channel" & i)).ToArray()
    End Function

    Private Sub Tick(ParamArray numbers() As Integer)
        For Each number As Integer In numbers
            Channels(number, number)(0).Checked = True
        Next
    End Sub

    Private Sub Choose(ByVal name As String)
        Find(Of RadioButton)(name).Checked = True
    End Sub

    Private Sub Click(ByVal name As String)
        Find(Of Button)(name).PerformClick()
    End Sub

    Private Function ResultText() As String
        Return Find(Of TextBox)("resultBox").Text
    End Function

    ' Runs the window's messages until the condition holds or the time is up.
    Private Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 5000) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        ' Application.DoEvents lets the form handle worker reports and the dismisser's ticks while
        ' the test thread waits.
        Do Until condition() OrElse watch.ElapsedMilliseconds > milliseconds
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        ' Checked once more, so a condition that becomes true just as time runs out still counts.
        Return condition()
    End Function

    Private Sub DismissMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        ' Copied first, because closing a box changes Application.OpenForms during the loop.
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If box.GetType().Name = "MessageBoxForm" Then
                ' The text is read by reflection from the private msgbox_text field of the
                ' WinForms message box window, before that window is closed.
                messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                box.Close()
            End If
        Next
    End Sub
End Class

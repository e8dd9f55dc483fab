Imports System.ComponentModel
Imports PCI3120_NET
Public Class Form1
    Private board As PCI3120
    ''' <summary>
    ''' Sixteen elements, indexed by channel number 0 to 15; Form1_Load fills them.
    ''' </summary>
    Private channelsBox() As CheckBox = New CheckBox(15) {}
    Private channelArray() As Byte
    ''' <summary>
    ''' Must equal channelsBox.Length. getSelectChannelsCount counts over channelsBox but
    ''' getChannelArray walks inputCount, so a mismatch changes the array size from the number of
    ''' indices written.
    ''' </summary>
    Private inputCount As Byte = 16
    ' This delegate type will be used twice in the program, once
    ' to receive data from the BackgroundWorker thread and again
    ' to receive data from the synchronous read thread.
    Public Delegate Sub SetTextDelegate(ByVal [text] As String)

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim errCode As Integer = 0
        ' StopButton.Enabled also serves as the run flag of the background read loop, so it starts
        ' False.
        StopButton.Enabled = False
        board = PCI3120.OpenBoard(0)
        If IsNothing(board) Then
            MessageBox.Show("Error OpenBoard returned null")
            Me.Close()
            Return
        End If
        channelsBox(0) = channel0
        channelsBox(1) = channel1
        channelsBox(2) = channel2
        channelsBox(3) = channel3
        channelsBox(4) = channel4
        channelsBox(5) = channel5
        channelsBox(6) = channel6
        channelsBox(7) = channel7
        channelsBox(8) = channel8
        channelsBox(9) = channel9
        channelsBox(10) = channel10
        channelsBox(11) = channel11
        channelsBox(12) = channel12
        channelsBox(13) = channel13
        channelsBox(14) = channel14
        channelsBox(15) = channel15
        ' Waiting for an interrupt
        errCode = board.SetBoardIntRoutine()
        If errCode <> 0 Then
            MessageBox.Show("Error " + errCode.ToString & " in SetBoardIntRoutine")
            Me.Close()
            Return
        End If
        ' Attached only after SetBoardIntRoutine succeeded.
        AddHandler board.EndOfSequenceEventReceived, AddressOf board_EndOfSequenceEventReceived
    End Sub

    'This method handle an interrupt
    Private Sub board_EndOfSequenceEventReceived(ByVal source As Object, ByVal args As EndOfSequenceEventArgs)
        Dim resultString As String = "Interrupt" + Environment.NewLine
        Dim i As Integer = 0
        ' Result i belongs to channelArray(i), not to channel i. With channels 2 and 5 checked,
        ' channelArray is {2, 5} and Args(0) is channel 2's value.
        For i = 0 To args.ArgsSize - 1
            resultString = resultString + "Channel " + channelArray(i).ToString & " = " & args.Args(i).ToString + Environment.NewLine
        Next
        ' Invoke runs SetText on the thread that owns resultBox and waits until it has finished.
        resultBox.Invoke(New SetTextDelegate(AddressOf SetText), New Object() {resultString})
    End Sub
    ' This method is executed on the interface thread.
    Private Sub SetText(ByVal [text] As String)
        resultBox.Text = [text]
        progressBar.Style = ProgressBarStyle.Blocks
        ' Only interrupt mode re-enables Read here; in the background mode
        ' readWithoutInterruptWorker_RunWorkerCompleted or StopButton_Click does it.
        If yesRadio.Checked Then
            readButton.Enabled = True
        End If
    End Sub
    'Called when the form is closed in order to restore the default behaviour
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' board is Nothing when OpenBoard failed in Form1_Load.
        If IsNothing(board) Then
            Return
        End If
        Dim errCode As Integer = board.ResetBoardIntRoutine()
        If errCode <> 0 Then
            MessageBox.Show("Error " + errCode.ToString & " in ResetBoardIntRoutine")
            Return
        End If
    End Sub

    ' Called when the selectDeselectBox CheckBox state changes
    Private Sub selectDeselectBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles selectDeselectBox.CheckedChanged
        Dim i As Integer = 0
        For i = 0 To inputCount - 1
            channelsBox(i).Checked = selectDeselectBox.Checked
        Next
    End Sub

    ' Verify and get the value of the converting time
    Private Function checkAndGetConvertingTime(ByVal convertingTime As UInt32) As Boolean

        Try
            ' Convert.ToUInt32 throws on empty, non-numeric or negative text; the Catch returns
            ' False without a message and the caller shows one.
            convertingTime = Convert.ToUInt32(convertingTimeText.Text)
            ' The accepted range 10 to 32767 also keeps the later CUShort conversion in range.
            If convertingTime < 10 Then
                convertingTime = 0
                MessageBox.Show("Please set the converting time between 10 and 32767")
                Return False
            End If

            If convertingTime > 32767 Then
                convertingTime = 0
                MessageBox.Show("Please set the converting time between 10 and 32767")
                Return False
            End If

            Return True
        Catch ex As Exception
            convertingTime = 0
            Return False
        End Try
    End Function

    ' Get the number of the checked channel boxes
    Private Function getSelectChannelsCount() As UInt32
        Dim count As UInt32 = 0
        Dim i As Integer = 0
        For i = 0 To channelsBox.Length - 1
            If channelsBox(i).Checked Then
                count = count + 1
            End If
        Next
        Return count
    End Function

    Private Function getChannelArray() As Byte()
        Dim cpt As Integer = 0
        ' The upper bound is count - 1, so the array has exactly one slot per checked box. Indices
        ' are written in ascending channel order; for channels 0, 3 and 7 the result is {0, 3, 7}.
        Dim selectedChannels(getSelectChannelsCount() - 1) As Byte
        Dim i As Integer = 0
        For i = 0 To inputCount - 1
            If channelsBox(i).Checked Then
                selectedChannels(cpt) = Convert.ToByte(i)
                cpt = cpt + 1
            End If
        Next
        Return selectedChannels
    End Function

    ' Called when the read button is clicked
    Private Sub readButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles readButton.Click
        Dim selectChannelCount As UInt32
        Dim convertingTime As UInt32 = 0
        selectChannelCount = getSelectChannelsCount()
        ' On a parse failure convertingTime stays 0; checkAndGetConvertingTime then rejects the
        ' same text before any read starts.
        UInt32.TryParse(convertingTimeText.Text, convertingTime)

        ' Erase the text in reult box
        resultBox.Text = ""
        ' Refresh the resultBox before the read
        resultBox.Update()

        ' If nothing is selected, waring message
        If selectChannelCount = 0 Then
            MessageBox.Show("Select at least one channel")
            Return
        End If

        If seRadio.Checked = False AndAlso diffRadio.Checked = False Then
            MessageBox.Show("Please choose the input mode")
            Return
        End If

        If yesRadio.Checked = False AndAlso noRadio.Checked = False Then
            MessageBox.Show("Please choose the interrupt mode")
            Return
        End If

        If Unipolar.Checked = False AndAlso Bipolar.Checked = False Then
            MessageBox.Show("Please choose the polar mode")
            Return
        End If

        If checkAndGetConvertingTime(convertingTime) = False Then
            MessageBox.Show("Converting time : invalid value")
            Return
        End If

        StopButton.Enabled = True
        channelSelectionBox.Enabled = False
        sequenceBox.Enabled = False


        ' Creating the gainArray
        Dim gainArray(inputCount - 1) As Byte
        ' Creating the polarArray
        Dim polarArray(inputCount - 1) As Byte

        ' One result slot per selected channel; with at most 16 channels, Convert.ToByte on the
        ' count cannot overflow.
        Dim destinationArray(selectChannelCount - 1) As UInt16

        Dim i As Integer = 0
        ' Initializing the arrays
        For i = 0 To inputCount - 1
            ' Gain and polarity arrays always hold 16 entries, whatever is selected. Every channel
            ' gets gain 0 and the same polarity code: 1 for unipolar, 0 for bipolar.
            gainArray(i) = 0
            If Unipolar.Checked Then
                polarArray(i) = 1
            Else
                polarArray(i) = 0
            End If
        Next
        ' Must be set before the interrupt read starts, because board_EndOfSequenceEventReceived
        ' labels its values with this array.
        channelArray = getChannelArray()

        progressBar.Style = ProgressBarStyle.Marquee
        readButton.Enabled = False

        ' Read....
        If yesRadio.Checked Then
            ' destinationArray is not read on this path; the values are shown by
            ' board_EndOfSequenceEventReceived.
            Dim errCode As Integer = board.ReadMoreAnalogInputs(Convert.ToByte(selectChannelCount), channelArray, gainArray, polarArray, CUShort(convertingTime), 1, destinationArray)
            If errCode <> 0 Then
                ' SetText also resets the progress bar and re-enables Read, since yesRadio is
                ' checked.
                SetText("ReadMoreAnalogInputs error : " & errCode.ToString)
                Return
            End If
        Else
            Dim readConfig As New Configuration
            ' Assign the config 
            readConfig.channelArray = channelArray
            readConfig.convertingTime = convertingTime
            readConfig.gainArray = gainArray
            readConfig.polarityArray = polarArray
            readConfig.channelCount = Convert.ToByte(selectChannelCount)
            readWithoutInterruptWorker.WorkerSupportsCancellation = True
            ' Start the background thread. Call readWithoutInterruptWorker.DoWork
            readWithoutInterruptWorker.RunWorkerAsync(readConfig)
        End If
    End Sub

    'Called when the seRadio CheckBox state changes
    Private Sub seRadio_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles seRadio.CheckedChanged
        If seRadio.Checked Then

            ' Mode code 1 is used for SE and 2 for DIFF.
            Dim errCode As Integer = board.SetAnalogInputMode(1)
            If errCode <> 0 Then
                MessageBox.Show("SetAnalogInputMode error : " & errCode.ToString)
                Return
            Else
                channel8.Enabled = True
                channel9.Enabled = True
                channel10.Enabled = True
                channel11.Enabled = True
                channel12.Enabled = True
                channel13.Enabled = True
                channel14.Enabled = True
                channel15.Enabled = True
            End If
        End If
    End Sub

    'Called when the diffRadio CheckBox state changes
    Private Sub diffRadio_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles diffRadio.CheckedChanged
        If diffRadio.Checked Then
            Dim errCode As Integer = board.SetAnalogInputMode(2)
            If errCode <> 0 Then
                MessageBox.Show("SetAnalogInputMode error : " & errCode.ToString)
                Return
            Else
                ' Unchecked before being disabled, because the channel count and array include any
                ' checked box, enabled or not.
                channel8.Checked = False
                channel9.Checked = False
                channel10.Checked = False
                channel11.Checked = False
                channel12.Checked = False
                channel13.Checked = False
                channel14.Checked = False
                channel15.Checked = False
                channel8.Enabled = False
                channel9.Enabled = False
                channel10.Enabled = False
                channel11.Enabled = False
                channel12.Enabled = False
                channel13.Enabled = False
                channel14.Enabled = False
                channel15.Enabled = False
            End If
        End If
    End Sub

    ' This method is executed on the background worker thread.
    Private Sub readWithoutInterruptWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles readWithoutInterruptWorker.DoWork
        Dim i As Integer = 0
        Dim readConfig As Configuration = CType(e.Argument, Configuration)

        Dim errCode As Integer = 0
        ' Allocated once and overwritten on every pass of the loop.
        Dim destinationArray(readConfig.channelCount - 1) As UInt16

        readButton.Invoke(New MethodInvoker(Sub() readButton.Enabled = False))

        ' The loop ends only when StopButton_Click clears StopButton.Enabled; CancellationPending
        ' is never checked here.
        While StopButton.Enabled
            Dim displayString As String = String.Empty
            errCode = board.ReadMoreAnalogInputs(readConfig.channelCount, readConfig.channelArray, readConfig.gainArray, readConfig.polarityArray, CUShort(readConfig.convertingTime), 0, destinationArray)
            If errCode <> 0 Then
                ' ReadMoreAnalogInputs has failed.
                resultBox.Invoke(New SetTextDelegate(AddressOf SetText), New Object() {"ReadMoreAnalogInputs error : " + errCode.ToString})
                Return
            End If

            ' Display to user the data
            For i = 0 To readConfig.channelCount - 1
                displayString = displayString + "Channel " + readConfig.channelArray(i).ToString + " = " + destinationArray(i).ToString + Environment.NewLine
            Next
            ' Synchronous access must be used in any internal (.NET) method 
            ' to set the text in the text box because the .Text property may only be set correctly from the main thread.
            resultBox.Invoke(New SetTextDelegate(AddressOf SetText), New Object() {displayString})
        End While
    End Sub


    ' Called when the Stop Button is pressed
    ' This is manipulate the thread.
    Private Sub StopButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StopButton.Click
        ' Clearing Enabled is what ends the DoWork loop; CancelAsync alone does not stop it.
        StopButton.Enabled = False
        If readWithoutInterruptWorker.IsBusy Then
            readWithoutInterruptWorker.CancelAsync()
        End If
        ' While the loop still runs its last read, readWithoutInterruptWorker_RunWorkerCompleted
        ' enables Read, so that RunWorkerAsync never finds the worker busy.
        readButton.Enabled = Not readWithoutInterruptWorker.IsBusy
        resultBox.Text = ""
        channelSelectionBox.Enabled = True
        sequenceBox.Enabled = True
    End Sub

    ' This method will be called when the thread is completed.
    Private Sub readWithoutInterruptWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles readWithoutInterruptWorker.RunWorkerCompleted
        ' StopButton_Click has reset the other controls. A loop that a board error ended leaves
        ' Stop enabled, Read disabled and the error in the result box.
        If Not StopButton.Enabled Then
            resultBox.Text = ""
            readButton.Enabled = True
        End If
    End Sub

    Private Sub readWithoutInterruptWorker_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles readWithoutInterruptWorker.ProgressChanged
        resultBox.Text = ""
    End Sub
End Class

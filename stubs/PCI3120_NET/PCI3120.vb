' Stand-in for the driver library PCI3120_NET and its 16-input analog board, which these machines
' lack. It has board 0 only. The input voltages come from the environment variable PCI3120_INPUTS,
' read when the board is opened: the volts of inputs 0, 1, 2 and on, separated by ";", with "." as
' the decimal point; an input not given is at 0 V. Every call returns 0 when it succeeds.
Public Class EndOfSequenceEventArgs
    Inherits EventArgs

    Public Sub New(ByVal values() As UShort)
        Args = values
    End Sub

    Public ReadOnly Property Args As UShort()

    Public ReadOnly Property ArgsSize As Integer
        Get
            Return Args.Length
        End Get
    End Property
End Class

Public Class PCI3120
    ' The interrupt routine belongs to the board, not to one object opened on it.
    Private Shared intRoutineInstalled As Boolean
    Private ReadOnly inputs(15) As Double
    Private inputMode As Byte = 1

    Public Event EndOfSequenceEventReceived(ByVal source As Object, ByVal args As EndOfSequenceEventArgs)

    Public Shared Function OpenBoard(ByVal index As Short) As PCI3120
        If index <> 0 Then
            Return Nothing
        End If
        Dim board As New PCI3120()
        Dim volts() As String = (If(Environment.GetEnvironmentVariable("PCI3120_INPUTS"), "")).Split(";"c)
        For i As Integer = 0 To Math.Min(volts.Length, 16) - 1
            If volts(i).Trim() <> "" Then
                board.inputs(i) = Double.Parse(volts(i), CultureInfo.InvariantCulture)
            End If
        Next
        Return board
    End Function

    ' Returns 1 when the routine is installed already.
    Public Function SetBoardIntRoutine() As Integer
        SyncLock GetType(PCI3120)
            If intRoutineInstalled Then
                Return 1
            End If
            intRoutineInstalled = True
            Return 0
        End SyncLock
    End Function

    ' Returns 1 when no routine is installed.
    Public Function ResetBoardIntRoutine() As Integer
        SyncLock GetType(PCI3120)
            If Not intRoutineInstalled Then
                Return 1
            End If
            intRoutineInstalled = False
            Return 0
        End SyncLock
    End Function

    ' Mode 1 is single-ended (SE), 2 differential (DIFF); returns 1 for any other code.
    Public Function SetAnalogInputMode(ByVal mode As Byte) As Integer
        If mode <> 1 AndAlso mode <> 2 Then
            Return 1
        End If
        inputMode = mode
        Return 0
    End Function

    ' Converts channels(0) to channels(channelCount - 1) into 12-bit codes. Returns 1 for a count of
    ' 0 or one larger than the arrays, 2 for a channel out of range for the input mode, 3 for a gain
    ' code other than 0 (x1), 4 for a polarity code other than 1 (unipolar, 0 V to 10 V) or 0
    ' (bipolar, -10 V to +10 V), and 5 for a read with interrupt while no interrupt routine is
    ' installed.
    Public Function ReadMoreAnalogInputs(ByVal channelCount As Byte, ByVal channels() As Byte, ByVal gains() As Byte, ByVal polarities() As Byte, ByVal convertingTime As UShort, ByVal interrupt As Byte, ByVal values() As UShort) As Integer
        If channelCount = 0 OrElse channelCount > Math.Min(Math.Min(channels.Length, gains.Length), Math.Min(polarities.Length, values.Length)) Then
            Return 1
        End If
        Dim codes(channelCount - 1) As UShort
        For i As Integer = 0 To channelCount - 1
            Dim volts As Double
            If inputMode = 1 AndAlso channels(i) < 16 Then
                volts = inputs(channels(i))
            ElseIf inputMode = 2 AndAlso channels(i) < 8 Then
                volts = inputs(channels(i)) - inputs(channels(i) + 8)
            Else
                Return 2
            End If
            If gains(i) <> 0 Then
                Return 3
            End If
            Dim fraction As Double
            If polarities(i) = 1 Then
                fraction = volts / 10
            ElseIf polarities(i) = 0 Then
                fraction = (volts + 10) / 20
            Else
                Return 4
            End If
            codes(i) = CUShort(Math.Max(0, Math.Min(4095, Math.Round(fraction * 4095))))
        Next
        Dim conversion As TimeSpan = TimeSpan.FromTicks(CLng(channelCount) * convertingTime * 10)
        If interrupt = 0 Then
            Thread.Sleep(conversion)
            Array.Copy(codes, values, codes.Length)
            Return 0
        End If
        If Not intRoutineInstalled Then
            Return 5
        End If
        ' The end of the sequence arrives on another thread, as the board's interrupt would.
        Dim sequence As New Thread(Sub()
                                       Thread.Sleep(conversion)
                                       RaiseEvent EndOfSequenceEventReceived(Me, New EndOfSequenceEventArgs(codes))
                                   End Sub)
        sequence.IsBackground = True
        sequence.Start()
        Return 0
    End Function
End Class

' The settings of a read without interrupt: readButton_Click fills them and
' readWithoutInterruptWorker_DoWork reads them on every pass of its loop.
Public Class Configuration
    Public channelArray() As Byte
    Public convertingTime As UInt32
    Public gainArray() As Byte
    Public polarityArray() As Byte
    Public channelCount As Byte
End Class

''' <summary>
''' Declares the capture-area form; its body adds no members.
''' </summary>
Public Class FrmCaptureWindow

End Class

' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the handheld's soft keyboard.
' This machine has a real keyboard, so the panel is never shown.
Namespace Microsoft.WindowsCE.Forms
    Public Class InputPanel
    End Class
End Namespace

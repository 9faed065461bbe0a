Namespace SMSPro
''' <summary>
''' The alarm indicator (Main.Cbutton1) and the mute button (Main.Cbutton2).
''' </summary>
Public Class Cbutton
    Inherits System.Windows.Forms.Button
End Class
End Namespace

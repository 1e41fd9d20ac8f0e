''' <summary>
''' The firmware programming window that CalibrationForm shows after Go_Boot; its controls and
''' the programming itself come with the firmware programming work.
''' </summary>
Public Class Program
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' Declares the FrmSMSMast form class, whose body here holds no code.
''' </summary>
Public Class FrmSMSMast

End Class

''' <summary>
''' Shown while the program starts and ends; lblRegistered tells what it is doing or the
''' registration state.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

End Class

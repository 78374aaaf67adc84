''' <summary>
''' Shown while the program starts; frmOEMain's Timer1 closes and disposes it once the main
''' window is up.
''' </summary>
Public Class frmOESplash
End Class

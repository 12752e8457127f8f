''' <summary>
''' Start-up splash: frmMain_Load shows it, SearchDevices drives its progress bar, and the load
''' closes it again.
''' </summary>
Public Class frmHello

End Class

''' <summary>
''' An empty form class that frmEQF's Help menu item opens without blocking.
''' </summary>
Public Class Instructions

End Class

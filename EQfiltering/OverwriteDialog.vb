''' <summary>
''' An empty form class that frmEQF shows modally to ask whether an existing output file may be
''' replaced.
''' </summary>
Public Class OverwriteDialog

End Class

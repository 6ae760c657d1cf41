''' <summary>
''' Declares the first-run help window class, which StartTests expects only at a first start.
''' </summary>
Public Class frmFirstRun

End Class

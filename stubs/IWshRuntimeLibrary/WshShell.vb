' Stand-in for the Windows Script Host COM library (IWshRuntimeLibrary), which cannot be had off
' Windows. It holds only the members that StartUpClass calls. Save writes the shortcut as a plain
' text file at its path, one "Name=value" line for the target, the icon and the description,
' instead of the binary .lnk format that Windows reads.
Public Class WshShell
    Public Function CreateShortcut(ByVal PathLink As String) As IWshShortcut
        Return New WshShortcut(PathLink)
    End Function
End Class

Public Interface IWshShortcut
    Property Description As String
    Property TargetPath As String
    Property IconLocation As String
    Sub Save()
End Interface

Friend Class WshShortcut
    Implements IWshShortcut

    Private ReadOnly PathLink As String

    Public Sub New(ByVal PathLink As String)
        Me.PathLink = PathLink
    End Sub

    Public Property Description As String Implements IWshShortcut.Description
    Public Property TargetPath As String Implements IWshShortcut.TargetPath
    Public Property IconLocation As String Implements IWshShortcut.IconLocation

    Public Sub Save() Implements IWshShortcut.Save
        System.IO.File.WriteAllLines(PathLink, New String() {"TargetPath=" & TargetPath, "IconLocation=" & IconLocation, "Description=" & Description})
    End Sub
End Class

''' <summary>
''' Keeps a Windows Startup shortcut named after AppName that launches the program at appPath. It
''' checks both the current user's and the all-users Startup folder. Creation writes only to the
''' current user's folder, and only when neither folder already holds the shortcut. Deletion clears
''' the shortcut from each folder that has it. Set AppName and appPath before calling any method.
''' </summary>
Public Class StartUpClass
    Public Property AppName As String
    Public Property appPath As String
    Dim startUpFolderPathCurrUserfWin7nXP As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Startup)
    Dim startUpFolderPathALLUSERfWin7nXP As String = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\Microsoft\Windows\Start Menu\Programs\Startup"
    Public Function CheckStartUpShortCut() As String
        ' Or, not OrElse, so both file checks always run; the result is a text flag that callers
        ' compare.
        If My.Computer.FileSystem.FileExists(startUpFolderPathCurrUserfWin7nXP & "\" & AppName & ".lnk") Or _
            My.Computer.FileSystem.FileExists(startUpFolderPathALLUSERfWin7nXP & "\" & AppName & ".lnk") _
            Then
            Return "Exists"
        Else
            Return "None"
        End If
    End Function

    Sub CreateShortCut()
        Dim sShortCut As String = startUpFolderPathCurrUserfWin7nXP & "\" & AppName & ".lnk"
        ' Skips creation if either folder holds the shortcut, so no duplicate is made.
        If CheckStartUpShortCut() = "None" Then
            Try
                Dim WshShell As New IWshRuntimeLibrary.WshShell
                Dim oShortcut As IWshRuntimeLibrary.IWshShortcut = CType(WshShell.CreateShortcut(sShortCut), IWshRuntimeLibrary.IWshShortcut)

                oShortcut.Description = "This is a shortcut to " & AppName
                oShortcut.TargetPath = appPath
                ' ",0" picks the first icon stored in the target file.
                oShortcut.IconLocation = appPath & ",0"
                oShortcut.Save()
            Catch ex As Exception
                ' Errors are only shown to the user; the caller is never told that creation
                ' failed.
                MsgBox("Unable to create the start-up shortcut:  " & sShortCut & vbCr & vbCr & ex.Message)
            End Try
        End If
    End Sub
    Sub DeleteShortCut()
        If My.Computer.FileSystem.FileExists(startUpFolderPathCurrUserfWin7nXP & "\" & AppName & ".lnk") Then
            My.Computer.FileSystem.DeleteFile(startUpFolderPathCurrUserfWin7nXP & "\" & AppName & ".lnk")
        End If
        ' Each folder is checked separately, so copies in both folders are removed.
        If My.Computer.FileSystem.FileExists(startUpFolderPathALLUSERfWin7nXP & "\" & AppName & ".lnk") Then
            My.Computer.FileSystem.DeleteFile(startUpFolderPathALLUSERfWin7nXP & "\" & AppName & ".lnk")
        End If

    End Sub


End Class

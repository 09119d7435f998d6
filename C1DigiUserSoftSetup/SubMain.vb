' Starts the settings program by loading the language table, then choosing an ini file from the
' first command-line argument or a fixed path under the all-users profile. If that file is
' missing, it asks the user for a folder. The result goes into the shared gstrIniFilePath, which
' main sets before showing the IniSetting dialog.
Option Strict Off
Option Explicit On

Module SubMain

    Public Sub main(ByVal strCmdLine() As String)
        ' gclRetErr means the language file failed to load, so the message table may be empty and
        ' fixed English text is used instead.
        If fncLanguageSet() = gclRetErr Then
            If strMsgSubMain(0, 1) <> "" Then
                MsgBox(strMsgSubMain(0, 1), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, gstrDialogTitle)
            Else
                MsgBox("Language file error", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "DigiUserSoft")
            End If
            End
        End If

        gstrIniFilePath = ""
        Dim IniPathSetFlag As Boolean = False

        Dim myCnt As Integer = 0

        ' Only the first argument is examined; later ones are counted and ignored.
        For Each argString As String In strCmdLine
            myCnt = myCnt + 1
            Select Case myCnt
                Case 1
                    If System.IO.Directory.Exists(argString) Then
                        gstrIniFilePath = argString & "\DigiUserSoft.ini"
                        ' For example, "C:\App\" gives "C:\App\\DigiUserSoft.ini", which collapses
                        ' to "C:\App\DigiUserSoft.ini"; a missing folder or file leaves the path
                        ' empty.
                        gstrIniFilePath = Replace(gstrIniFilePath, "\\", "\")
                        If Not System.IO.File.Exists(gstrIniFilePath) Then
                            gstrIniFilePath = ""
                        End If
                    End If
                    ' Any first argument, even an invalid one, sets the flag, so the all-users
                    ' default is skipped and an empty path falls through to the folder prompt
                    ' below.
                    IniPathSetFlag = True

            End Select

        Next argString

        If Not IniPathSetFlag Then
            gstrIniFilePath = Environment.ExpandEnvironmentVariables("%allusersprofile%") & "\Application Data\DigiUserSoftData\C1DigiUserSoft.ini"
        End If

        If Not System.IO.File.Exists(gstrIniFilePath) Then

            ' Cancelling the folder browser still returns gclRetOk, so the dialog opens with
            ' whatever path was last set.
            If fncExePathGet() <> gclRetOk Then
                MsgBox(strMsgSubMain(1, 1), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, gstrDialogTitle)
                End
            End If

        End If

        IniSetting.ShowDialog()

    End Sub

    ' '-----------------------------------------------------------------------------
    Private Function fncExePathGet() As Long
        ' Returns gclRetErr only when the user declines to pick again after choosing a folder
        ' without the settings file; every other exit returns gclRetOk.
        Dim myBrowseFolder As New FolderBrowserDialog

        myBrowseFolder.Description = strMsgSubMain(2, 1)
        myBrowseFolder.RootFolder = System.Environment.SpecialFolder.MyComputer
        myBrowseFolder.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        myBrowseFolder.ShowNewFolderButton = False

        ' Repeats until the chosen folder holds DigiUserSoft.ini, the browser is cancelled, or the
        ' retry question gets any answer but Yes.
        Do
            If myBrowseFolder.ShowDialog() = DialogResult.OK Then
                gstrIniFilePath = myBrowseFolder.SelectedPath & "\DigiUserSoft.ini"
            Else
                '-- Cancel!!
                Exit Do
            End If

            If System.IO.File.Exists(gstrIniFilePath) Then
                '-- C1DigiUserSoft
                Exit Do
            Else
                '-- Cancel !?
                If MsgBox(strMsgSubMain(3, 1), MsgBoxStyle.YesNo, gstrDialogTitle) <> MsgBoxResult.Yes Then
                    Return gclRetErr
                End If
            End If
        Loop

        Return gclRetOk
    End Function

End Module

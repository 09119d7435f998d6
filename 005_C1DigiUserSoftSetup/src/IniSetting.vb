Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.ComponentModel

Partial Public Class IniSetting

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' These handlers are wired here, not with Handles, so removing these lines leaves them
        ' unhooked.
        AddHandler Me.Load, AddressOf Start_Load
        AddHandler btnSetting.Click, AddressOf btnSetting_Click
    End Sub

    Private Sub btnDataFolderRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDataFolderRef.Click

        Dim myBrowseFolder As New FolderBrowserDialog
        Dim myDataPath As String = ""

        myBrowseFolder.Description = strMsgIniSetting(0, 1)
        myBrowseFolder.RootFolder = System.Environment.SpecialFolder.MyComputer
        myBrowseFolder.ShowNewFolderButton = True

        If myBrowseFolder.ShowDialog() = DialogResult.OK Then
            myDataPath = myBrowseFolder.SelectedPath
            ' Appended only when absent, so picking the data folder itself is not nested:
            ' "D:\Work" becomes "D:\Work\C1DigiUserSoftData".
            If Not myDataPath.EndsWith("\C1DigiUserSoftData") Then
                myDataPath = myDataPath & "\C1DigiUserSoftData"
            End If

            txtDataFolder.Text = myDataPath.Replace("\\", "\")
            txtDataFolder.Select(txtDataFolder.Text.Length, 0)
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        End
    End Sub
End Class

' Keeps the form's height between 738 and 768 pixels, following the primary screen's working area
' on each timer tick, and hands control setup for the form's language to CLS99999.
Imports System.Drawing.Printing

Public Class DigiV00106F
#Region "タイマーコントロール"

    '############################################
    '## タイマーイベント
    '############################################
    Private Sub TimSize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimSize.Tick
        Try
            Dim fm2 As System.Drawing.Rectangle
            fm2 = Screen.PrimaryScreen.WorkingArea

            ' For example, a working area 1040 high gives 768, one 700 high gives 738, and one 750
            ' high is used as it is.
            If fm2.Height > 768 Then
                Me.Height = 768
                Exit Sub
            End If
            If fm2.Height < 738 Then
                Me.Height = 738
                Exit Sub
            End If

            Me.Height = fm2.Height
            Exit Sub

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00106F.TimSize_Tick", Err.Description, "")
        End Try
    End Sub
#End Region

#Region "日英切替処理"
    '############################################
    '## 日英切替処理
    '############################################
    Sub SubMulti_Language()
        '### フォーム内コントロール設定
        CLS99999.FncFormCtlMuteSet(Me, "")
    End Sub
#End Region
End Class

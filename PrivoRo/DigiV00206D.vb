''' <summary>
''' Lets the user pick a graph option and writes it as gIntGraphFlg on a DigiV00200F form, closing
''' with OK or Cancel. Call Instance before showing the dialog so the flag reaches the caller's
''' form, not the fresh instance created here.
''' </summary>
Public Class DigiV00206D
    Public DigiV00200F As New DigiV00200F
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Rad24H gives 0, Rad8H gives 1, and any other selection falls through to 2.
        If Rad24H.Checked = True Then
            DigiV00200F.gIntGraphFlg = 0
        Else
            If Rad8H.Checked = True Then
                DigiV00200F.gIntGraphFlg = 1
            Else
                DigiV00200F.gIntGraphFlg = 2
            End If
        End If

        ' The caller reads OK to know the flag was updated; Cancel leaves it unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Sub Instance(ByVal frm As DigiV00200F)
        'フォームインスタンス取得
        Try


            DigiV00200F = frm

        Catch ex As Exception
            'エラー
            CLS99999.FncRebootErrMsg("DigiV00901F.Instance", Err.Description, "")

        End Try
    End Sub

    Private Sub DigiV00206D_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call CLS99999.FncFormCtlMuteSet(Me, "")
    End Sub
End Class

'Stand-in for the cntFkeyPanel86 function-key panel control, written for this project, not the maker's code.
Namespace cntFkeyPanel86
    Public Class cntFkeyPanel86
        Inherits UserControl

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String = ""
        Public mcntFPintPbar(1) As Integer

        Public Event cntFkey_Down(ByVal e As Integer)

        Private mlblMsg As New Label
        Private mpbrBar As New ProgressBar

        '************************************************************
        'comment メッセージ欄・進捗バー・F1～F12ボタンを配置
        '************************************************************
        Public Sub New()
            Size = New Size(788, 92)
            mlblMsg.Name = "lblMsg"
            mlblMsg.BorderStyle = BorderStyle.Fixed3D
            mlblMsg.TextAlign = ContentAlignment.MiddleLeft
            mlblMsg.SetBounds(0, 0, 560, 24)
            mpbrBar.Name = "pbrBar"
            mpbrBar.SetBounds(566, 2, 222, 20)
            mpbrBar.Visible = False
            Controls.Add(mlblMsg)
            Controls.Add(mpbrBar)
            For intI As Integer = 1 To 12
                Dim btnX As New Button
                btnX.Name = "btnF" & intI
                btnX.Tag = intI
                btnX.TabStop = False
                btnX.SetBounds((intI - 1) * 65 + ((intI - 1) \ 4) * 4, 28, 64, 62)
                AddHandler btnX.Click, AddressOf subBtn_Click
                Controls.Add(btnX)
            Next
            mcntFP_Init()
            cntsubFP_Disp(1)
        End Sub

        '************************************************************
        'comment 設定配列をクリア
        '************************************************************
        Public Sub mcntFP_Init()
            Array.Clear(mcntFPintF_FUNC, 0, 25)
            Array.Clear(mcntFPstrL_NAME, 0, 25)
            Array.Clear(mcntFPstrB_NAME, 0, 25)
            Array.Clear(mcntFPcolBColor, 0, 25)
            Array.Clear(mcntFPcolFColor, 0, 25)
            Array.Clear(mcntFPintPbar, 0, 2)
            mcntFPstrMsg = ""
        End Sub

        '************************************************************
        'comment 表示更新 1:ファンクションボタン 5:メッセージ 6:進捗バー
        '************************************************************
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Select Case intMode
                Case 1
                    For intI As Integer = 1 To 12
                        Dim btnX As Control = Controls("btnF" & intI)
                        Dim blnName As Boolean = (mcntFPstrL_NAME(intI) & mcntFPstrB_NAME(intI)) <> ""
                        btnX.Text = If(blnName, mcntFPstrL_NAME(intI) & vbCrLf & mcntFPstrB_NAME(intI), "")
                        btnX.BackColor = mcntFPcolBColor(intI)
                        btnX.ForeColor = mcntFPcolFColor(intI)
                        btnX.Enabled = blnName AndAlso mcntFPintF_FUNC(intI)
                    Next
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                    mlblMsg.Refresh()
                Case 6
                    mpbrBar.Value = 0
                    mpbrBar.Maximum = mcntFPintPbar(0)
                    mpbrBar.Value = Math.Min(mcntFPintPbar(1), mcntFPintPbar(0))
                    mpbrBar.Visible = mcntFPintPbar(0) > 0
                    mpbrBar.Refresh()
            End Select
        End Sub

        '************************************************************
        'comment 有効なキーならcntFkey_Downを発生
        '************************************************************
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub

        '************************************************************
        'comment ボタンのクリックをキー番号で通知
        '************************************************************
        Private Sub subBtn_Click(ByVal sender As Object, ByVal e As EventArgs)
            cntFkey_Down_Chk(CInt(DirectCast(sender, Button).Tag))
        End Sub

    End Class
End Namespace

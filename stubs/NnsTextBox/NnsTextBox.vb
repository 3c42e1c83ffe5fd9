'Stand-in for the NnsTextBox input box control, written for this project, not the maker's code.
Namespace NnsTextBox
    Public Class NnsTextBox
        Inherits TextBox

        Public Enum USE_MODE
            数値Only
            全半角Only
        End Enum

        Public Enum CHAR_MODE
            全半角
        End Enum

        Private Shared ReadOnly mencSjis As Encoding = Encoding.GetEncoding(932)

        '************************************************************
        'comment 入力設定（動作は下記の各処理で使う）
        '************************************************************
        Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.全半角
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer = 32767
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMode As USE_MODE = USE_MODE.全半角Only
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean

        '************************************************************
        'comment 数値モードは数字（と許可時の－）のみ、バイト数上限を超える文字は拒否
        '************************************************************
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) Then
                If NnsMode = USE_MODE.数値Only AndAlso Not (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) _
                    AndAlso Not (e.KeyChar = "-"c AndAlso Nnsﾏｲﾅｽ) Then e.Handled = True
                Dim strNew As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                If mencSjis.GetByteCount(strNew) > NnsMaxByte Then e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        '************************************************************
        'comment 貼付け・代入でバイト数上限を超えた分を切り捨てる
        '************************************************************
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            Dim intLen As Integer = Text.Length
            If mencSjis.GetByteCount(Text) > NnsMaxByte Then
                Do While mencSjis.GetByteCount(Text.Substring(0, intLen)) > NnsMaxByte
                    intLen -= 1
                Loop
                Text = Text.Substring(0, intLen)
                SelectionStart = intLen
                Exit Sub
            End If
            MyBase.OnTextChanged(e)
        End Sub

        '************************************************************
        'comment Enterで次のコントロールへ移動
        '************************************************************
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus AndAlso FindForm() IsNot Nothing Then
                FindForm().SelectNextControl(Me, True, True, True, True)
                e.SuppressKeyPress = True
            End If
        End Sub

        '************************************************************
        'comment 入った時に全選択
        '************************************************************
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If NnsSelAll Then BeginInvoke(New MethodInvoker(AddressOf SelectAll))
        End Sub

        '************************************************************
        'comment 数値モードで範囲外の値なら離脱を取り消す
        '************************************************************
        Protected Overrides Sub OnValidating(ByVal e As ComponentModel.CancelEventArgs)
            Dim decX As Decimal
            If NnsExitCheck AndAlso NnsMode = USE_MODE.数値Only AndAlso Text.Trim() <> "" Then
                If Not Decimal.TryParse(Text, decX) OrElse decX < NnsMinValue OrElse decX > NnsMaxValue Then e.Cancel = True
            End If
            MyBase.OnValidating(e)
        End Sub

    End Class
End Namespace

'============================================================
' RptSizePattern15_Out : サイズパターン一覧表 (設定１-１５)
'                        設定１-１０ までは RptSizePattern_Out のまま
'============================================================
Public Class RptSizePattern15_Out

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class

'============================================================
' G画面 : 画面解像度ごとのプレビュー画面の大きさと倍率
'============================================================
Public Class G画面

    ''' <summary>
    ''' A screen width in pixels, checked against inclusive ranges. A value of 0 falls in the first
    ''' range.
    ''' </summary>
    Public Pint画面解像度 As Integer
    ' 0:中央 1:左上
    Public PintStartPosition As Integer
    Public PintFrmWidth As Integer
    Public PintFrmHeight As Integer
    Public PintVewWidth As Integer
    Public PintVewHeight As Integer
    Public PdecZoom As Decimal

    '************************************************************
    'comment 画面解像度(横幅)から画面の位置・大きさと倍率を決める
    '************************************************************
    Public Sub sub画面Check()

        ' For example, a width of 1024 gets zoom 1; a width of 1280 gets the centred 1270×950
        ' window at zoom 1.3; a width of 1366 falls to Case Else and gets zoom 1.5.
        Select Case Pint画面解像度
            Case Is <= 1024
                psb画面Set(1, 1002, 726, 992, 716, 1D)
            Case Is <= 1280
                psb画面Set(0, 1270, 950, 1260, 940, 1.3D)
            Case Else
                psb画面Set(0, 1600, 1000, 1590, 990, 1.5D)
        End Select

    End Sub

    ''' <summary>
    ''' Assigns the six values in the order given. Each view size is 10 pixels smaller than its
    ''' window size in every case.
    ''' </summary>
    Private Sub psb画面Set(ByVal intStart As Integer, ByVal intFrmW As Integer, ByVal intFrmH As Integer,
                         ByVal intVewW As Integer, ByVal intVewH As Integer, ByVal decZoom As Decimal)
        PintStartPosition = intStart
        PintFrmWidth = intFrmW
        PintFrmHeight = intFrmH
        PintVewWidth = intVewW
        PintVewHeight = intVewH
        PdecZoom = decZoom
    End Sub

End Class

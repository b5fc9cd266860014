''' <summary>
''' はんこの基本情報のクラス
''' </summary>
Public Class cBaseHanko
    ''' <summary>
    ''' Color name given to Color.FromName for both the outline pen and the text brush, so this one
    ''' name colors the whole stamp.
    ''' </summary>
    Public ImageColor As String                                ' はんこの外枠の色

    ' プロパティで定義
    Friend mCircleThick As Byte                                ' はんこ外枠の太さ
    Public Property CircleThick() As Byte
        Get
            Return Me.mCircleThick
        End Get
        Set(ByVal value As Byte)
            ' Only odd widths are stored; an even value shows an error box and leaves the previous
            ' width (0 on a new object) unchanged. Odd widths keep the circle offset (CircleThick
            ' - 1) / 2 a whole number.
            If value < 0 Or value Mod 2 = 0 Then
                MsgBox("外円線の太さは奇数しか認められていません。", vbCritical, "エラー")
            Else
                Me.mCircleThick = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Two horizontal lines are drawn DayLineHeight pixels above and below the center, with pen
    ''' width DayLineThick.
    ''' </summary>
    Public DayLineVisible As Boolean                      ' 月日の線
    Public DayLineHeight As Short
    Public DayLineThick As Byte
    Public Upp1Visible As Boolean                         ' 上部1
    Public Upp1Text As String
    Public Upp1FontName As String
    Public Upp1FontSize As Single
    Public Upp1X As Short
    Public Upp1Y As Short
    ''' <summary>
    ''' Scale fields are in tenths: 10 draws at normal size and 15 stretches by 1.5, and the X and Y
    ''' position is multiplied by the same factor.
    ''' </summary>
    Public Upp1XScale As Byte
    Public Upp1YScale As Byte
    Public Upp2Visible As Boolean                         ' 上部2
    Public Upp2Text As String
    Public Upp2FontName As String
    Public Upp2FontSize As Single
    Public Upp2X As Short
    Public Upp2Y As Short
    Public Upp2XScale As Byte
    Public Upp2YScale As Byte
    Public Btm1Visible As Boolean                         ' 下部1
    Public Btm1Text As String
    Public Btm1FontName As String
    Public Btm1FontSize As Single
    Public Btm1X As Short
    Public Btm1Y As Short
    Public Btm1XScale As Byte
    Public Btm1YScale As Byte
    Public Btm2Visible As Boolean                         ' 下部2
    Public Btm2Text As String
    Public Btm2FontName As String
    Public Btm2FontSize As Single
    Public Btm2X As Short
    Public Btm2Y As Short
    Public Btm2XScale As Byte
    Public Btm2YScale As Byte
    Public DayVisible As Boolean                          ' 年月日
    ''' <summary>
    ''' When True, DayText is replaced by the current time formatted with DayFormat each time the
    ''' stamp is drawn.
    ''' </summary>
    Public DayGetNow As Boolean
    Public DayFormat As String
    Public DayText As String
    Public DayFontName As String
    Public DayFontSize As Single
    Public DayX As Short
    Public DayY As Short
    Public DayXScale As Byte
    Public DayYScale As Byte
End Class

' Renders a circular stamp into a PictureBox image and saves or loads its settings as XML.
' DrawHankoImage clears the image to white and draws the outline circle and the optional date
' lines. It then hands each visible text slot (two upper, two lower, one date) to DrawChar, which
' opens its own Graphics on the same bitmap. XmlSave and XmlLoad move every setting through a
' plain cBaseHanko instance, since the serializer is built for that base type. XmlLoad returns a
' new object rather than filling the one it is called on.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' はんこを作成するクラス
''' </summary>
Public Class cHanko
    Inherits cBaseHanko

    Private DayTextVal As String

'   メソッドの定義
    ''' <summary>
    ''' pictureboxコントロールにはんこを描く
    ''' </summary>
    ''' <param name="TargetPictureBox">対象となるpictureboxコントロール</param>
    Public Sub DrawHankoImage(ByVal TargetPictureBox As PictureBox)
        Dim g As Graphics
        ' A bitmap sized to the control is created only when none exists; an existing image is
        ' drawn over in place.
        If IsNothing(TargetPictureBox.Image) = True Then
            TargetPictureBox.Image = New Bitmap(TargetPictureBox.Width, TargetPictureBox.Height)
        End If
        g = Graphics.FromImage(TargetPictureBox.Image)
        ' One pen serves both the circle and the day lines; its width is changed before the lines
        ' are drawn.
        Dim p As Pen = New Pen(Color.FromName(Me.ImageColor), Me.CircleThick)
        Dim intY As Integer
        Dim intX As Integer
        Dim sngCircleDiameter As Integer

        p.LineJoin = Drawing2D.LineJoin.Bevel       ' ペンで描くイメージを四角くする

        ' ピクチャーの消去
        g.FillRectangle(Brushes.White, 0, 0, TargetPictureBox.Width, TargetPictureBox.Height)

        ' 輪郭をスムージングする設定
        g.SmoothingMode = SmoothingMode.AntiAlias

        ' The circle is sized from Height while the line center below comes from Width, so the two
        ' match only for a square box. With Height 196 and CircleThick 5 the diameter is 191 and
        ' the offset (5 - 1) / 2 = 2, so the bounding box runs from 2 to 193.
        sngCircleDiameter = TargetPictureBox.Size.Height - Me.CircleThick

        ' 円を描く
        intY = (Me.CircleThick - 1) / 2
        intX = intY
        g.DrawEllipse(p, intX, intY, sngCircleDiameter, sngCircleDiameter)

        Dim sngNaka As Short
        Dim sngTempCos As Short
        Dim sngX1, sngY1, sngX2, sngY2 As Short
        Dim sngLineHeight As Short

        ' 線を描く
        If Me.DayLineVisible = True Then
            sngNaka = TargetPictureBox.Size.Width / 2
            sngLineHeight = Me.DayLineHeight
            ' Half the chord length at distance DayLineHeight from the center, so each line ends
            ' on the circle. For width 196 and height 30, sqrt(98^2 - 30^2) ≈ 93.3 is stored as
            ' 93, X1 = 98 - 93 + 2.5 rounds to 8, X2 = 196 - 8 = 188, Y1 = 68 and Y2 = 127. A
            ' height above half the width makes the root NaN, which cannot convert to Short.
            sngTempCos = Math.Sqrt(sngNaka ^ 2 - sngLineHeight ^ 2)
            sngX1 = sngNaka - sngTempCos + Me.CircleThick / 2
            sngX2 = TargetPictureBox.Width - sngX1
            sngY1 = sngNaka - sngLineHeight
            sngY2 = sngNaka + sngLineHeight - 1
            ' The width is switched only after the circle has been drawn with CircleThick.
            p.Width = Me.DayLineThick
            g.DrawLine(p, sngX1, sngY1, sngX2, sngY1)
            g.DrawLine(p, sngX1, sngY2, sngX2, sngY2)
        End If

        ' 上部1
        If Me.Upp1Visible = True Then
            DrawChar(TargetPictureBox, Me.Upp1Text, Me.Upp1FontName, Me.Upp1FontSize, Me.Upp1X, Me.Upp1Y, Me.Upp1XScale, Me.Upp1YScale)
        End If

        ' 上部2
        If Me.Upp2Visible = True Then
            DrawChar(TargetPictureBox, Me.Upp2Text, Me.Upp2FontName, Me.Upp2FontSize, Me.Upp2X, Me.Upp2Y, Me.Upp2XScale, Me.Upp2YScale)
        End If

        ' 下部1
        If Me.Btm1Visible = True Then
            DrawChar(TargetPictureBox, Me.Btm1Text, Me.Btm1FontName, Me.Btm1FontSize, Me.Btm1X, Me.Btm1Y, Me.Btm1XScale, Me.Btm1YScale)
        End If

        ' 下部2
        If Me.Btm2Visible = True Then
            DrawChar(TargetPictureBox, Me.Btm2Text, Me.Btm2FontName, Me.Btm2FontSize, Me.Btm2X, Me.Btm2Y, Me.Btm2XScale, Me.Btm2YScale)
        End If

        ' 日時
        If Me.DayGetNow = True Then
            ' Overwrites the stored DayText, so a later XmlSave writes this generated text rather
            ' than the typed one.
            Me.DayText = Format(Now, Me.DayFormat)
        End If
        If Me.DayVisible = True Then
            DrawChar(TargetPictureBox, Me.DayText, Me.DayFontName, Me.DayFontSize, Me.DayX, Me.DayY, Me.DayXScale, Me.DayYScale)
        End If

        ' Each DrawChar call has already released its own Graphics; this one and the pen are
        ' released last, and Invalidate makes a visible control repaint from the changed image.
        g.Dispose()
        p.Dispose()
        TargetPictureBox.Invalidate()
    End Sub

    ''' <summary>
    ''' xmlファイルで設定情報をセーブする
    ''' </summary>
    ''' <param name="FileFullPath">設定するファイルの絶対パス</param>
    ''' <remarks>いったん、baseクラスのインスタンスを作ってからxmlファイルを操作する。</remarks>
    Public Sub XmlSave(ByVal FileFullPath As String, ByVal HankoClass As cHanko)
        ' A serializer built for cBaseHanko rejects a derived cHanko instance, so every field is
        ' copied into a plain base object first. mCircleThick is set directly, skipping the
        ' odd-width check, and the data comes from HankoClass, not Me.
        Dim basHanko As New cBaseHanko
        With basHanko
            .ImageColor = HankoClass.ImageColor
            .mCircleThick = HankoClass.CircleThick
            .DayLineVisible = HankoClass.DayLineVisible
            .DayLineHeight = HankoClass.DayLineHeight
            .DayLineThick = HankoClass.DayLineThick
            .Upp1Visible = HankoClass.Upp1Visible
            .Upp1Text = HankoClass.Upp1Text
            .Upp1FontName = HankoClass.Upp1FontName
            .Upp1FontSize = HankoClass.Upp1FontSize
            .Upp1X = HankoClass.Upp1X
            .Upp1Y = HankoClass.Upp1Y
            .Upp1XScale = HankoClass.Upp1XScale
            .Upp1YScale = HankoClass.Upp1YScale
            .Upp2Visible = HankoClass.Upp2Visible
            .Upp2Text = HankoClass.Upp2Text
            .Upp2FontName = HankoClass.Upp2FontName
            .Upp2FontSize = HankoClass.Upp2FontSize
            .Upp2X = HankoClass.Upp2X
            .Upp2Y = HankoClass.Upp2Y
            .Upp2XScale = HankoClass.Upp2XScale
            .Upp2YScale = HankoClass.Upp2YScale
            .Btm1Visible = HankoClass.Btm1Visible
            .Btm1Text = HankoClass.Btm1Text
            .Btm1FontName = HankoClass.Btm1FontName
            .Btm1FontSize = HankoClass.Btm1FontSize
            .Btm1X = HankoClass.Btm1X
            .Btm1Y = HankoClass.Btm1Y
            .Btm1XScale = HankoClass.Btm1XScale
            .Btm1YScale = HankoClass.Btm1YScale
            .Btm2Visible = HankoClass.Btm2Visible
            .Btm2Text = HankoClass.Btm2Text
            .Btm2FontName = HankoClass.Btm2FontName
            .Btm2FontSize = HankoClass.Btm2FontSize
            .Btm2X = HankoClass.Btm2X
            .Btm2Y = HankoClass.Btm2Y
            .Btm2XScale = HankoClass.Btm2XScale
            .Btm2YScale = HankoClass.Btm2YScale
            .DayVisible = HankoClass.DayVisible
            .DayGetNow = HankoClass.DayGetNow
            .DayFormat = HankoClass.DayFormat
            .DayText = HankoClass.DayText
            .DayFontName = HankoClass.DayFontName
            .DayFontSize = HankoClass.DayFontSize
            .DayX = HankoClass.DayX
            .DayY = HankoClass.DayY
            .DayXScale = HankoClass.DayXScale
            .DayYScale = HankoClass.DayYScale
        End With
        Dim xsr As XmlSerializer = New XmlSerializer(GetType(cBaseHanko))
        ' FileMode.Create replaces any existing file at the path.
        Dim fsWrite As New FileStream(FileFullPath, FileMode.Create)

        ' シリアル化
        xsr.Serialize(fsWrite, basHanko)
        '閉じる
        fsWrite.Close()
    End Sub

    ''' <summary>
    ''' xmlファイルから設定情報を取得する
    ''' </summary>
    ''' <param name="FileFullPath">取得するファイルの絶対パス</param>
    Public Function XmlLoad(ByVal FileFullPath As String) As cHanko
        Dim Hanko As New cHanko
        Dim basHanko As cBaseHanko

        Dim xsr As XmlSerializer = New XmlSerializer(GetType(cBaseHanko))
        ' FileMode.Open throws if the file does not exist; the Finally block closes the stream
        ' even when deserialization fails.
        Dim fsRead As New FileStream(FileFullPath, FileMode.Open)

        Try
            ' 読み込みと逆シリアル化
            basHanko = CType(xsr.Deserialize(fsRead), cBaseHanko)
        Finally
            ' 閉じる
            fsRead.Close()
        End Try

        With Hanko
            .ImageColor = basHanko.ImageColor
            ' Assigning through CircleThick reapplies the odd-width check. An even width in the
            ' file shows an error box during deserialization and again here, and the new object's
            ' width stays 0.
            .CircleThick = basHanko.mCircleThick
            .DayLineVisible = basHanko.DayLineVisible
            .DayLineHeight = basHanko.DayLineHeight
            .DayLineThick = basHanko.DayLineThick
            .Upp1Visible = basHanko.Upp1Visible
            .Upp1Text = basHanko.Upp1Text
            .Upp1FontName = basHanko.Upp1FontName
            .Upp1FontSize = basHanko.Upp1FontSize
            .Upp1X = basHanko.Upp1X
            .Upp1Y = basHanko.Upp1Y
            .Upp1XScale = basHanko.Upp1XScale
            .Upp1YScale = basHanko.Upp1YScale
            .Upp2Visible = basHanko.Upp2Visible
            .Upp2Text = basHanko.Upp2Text
            .Upp2FontName = basHanko.Upp2FontName
            .Upp2FontSize = basHanko.Upp2FontSize
            .Upp2X = basHanko.Upp2X
            .Upp2Y = basHanko.Upp2Y
            .Upp2XScale = basHanko.Upp2XScale
            .Upp2YScale = basHanko.Upp2YScale
            .Btm1Visible = basHanko.Btm1Visible
            .Btm1Text = basHanko.Btm1Text
            .Btm1FontName = basHanko.Btm1FontName
            .Btm1FontSize = basHanko.Btm1FontSize
            .Btm1X = basHanko.Btm1X
            .Btm1Y = basHanko.Btm1Y
            .Btm1XScale = basHanko.Btm1XScale
            .Btm1YScale = basHanko.Btm1YScale
            .Btm2Visible = basHanko.Btm2Visible
            .Btm2Text = basHanko.Btm2Text
            .Btm2FontName = basHanko.Btm2FontName
            .Btm2FontSize = basHanko.Btm2FontSize
            .Btm2X = basHanko.Btm2X
            .Btm2Y = basHanko.Btm2Y
            .Btm2XScale = basHanko.Btm2XScale
            .Btm2YScale = basHanko.Btm2YScale
            .DayVisible = basHanko.DayVisible
            .DayGetNow = basHanko.DayGetNow
            .DayFormat = basHanko.DayFormat
            .DayText = basHanko.DayText
            .DayFontName = basHanko.DayFontName
            .DayFontSize = basHanko.DayFontSize
            .DayX = basHanko.DayX
            .DayY = basHanko.DayY
            .DayXScale = basHanko.DayXScale
            .DayYScale = basHanko.DayYScale
        End With

        ' cHanko インスタンスを返す
        Return Hanko
    End Function

    ''' <summary>
    ''' 文字列を画像に描く
    ''' </summary>
    ''' <param name="TargetPictureBox">対象となるpictureboxコントロール</param>
    ''' <param name="DrawString">描画する文字列</param>
    ''' <param name="FontName">フォント名</param>
    ''' <param name="FontSize">フォントサイズ</param>
    ''' <param name="x">水平位置</param>
    ''' <param name="y">垂直位置</param>
    Private Sub DrawChar(ByVal TargetPictureBox As PictureBox, ByVal DrawString As String, ByVal FontName As String, ByVal FontSize As Single, ByVal x As Integer, ByVal y As Integer, ByVal xScale As Integer, ByVal yScale As Integer)
        Dim g As Graphics
        ' Each call opens its own Graphics on the control's current image, so that image must
        ' already exist, as DrawHankoImage ensures before calling.
        g = Graphics.FromImage(TargetPictureBox.Image)

        Dim fnt As New Font(FontName, FontSize, FontStyle.Regular)
        ' Text is filled in the same color as the circle.
        Dim brs As Brush = New SolidBrush(Color.FromName(Me.ImageColor))
        ' 輪郭をスムージングする設定
        g.SmoothingMode = SmoothingMode.AntiAlias

        ' The scale also applies to x and y, so with x = 40 and xScale 15 the text starts at pixel
        ' 60 and is drawn 1.5 times as wide.
        g.ScaleTransform(xScale / 10, yScale / 10)          ' 拡大
        g.DrawString(DrawString, fnt, brs, x, y)
        g.ScaleTransform(1 / (xScale / 10), 1 / (yScale / 10))  ' 拡大を戻す

        brs.Dispose()
        fnt.Dispose()
        g.Dispose()
    End Sub
End Class

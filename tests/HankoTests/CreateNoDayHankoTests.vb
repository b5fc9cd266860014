Imports System.IO
Imports System.Reflection
Imports Microsoft.VisualBasic.FileIO
Imports prjCreateNoDayHanko

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test in this assembly runs one at a time because of the assembly attribute above. These
''' tests share the design files in the program folder, which one editor test rewrites and restores,
''' and they also share the temporary stamp image.
''' </summary>
Public Class CreateNoDayHankoTests
    ''' <summary>
    ''' The design XML files are read from here by the tests in this file and by EditorTests, so the
    ''' installed designs are the expected values.
    ''' </summary>
    Friend Shared ReadOnly DesignFolder As String = SpecialDirectories.ProgramFiles & "\Hanko_de_Pon\"

    <Fact>
    Public Sub MainSavesTheNoDayStampWithAClearBackground()
        ' The expected ink colour is read from the NoDay design file rather than written into the
        ' test, so the last assertion follows whatever colour that file holds.
        Dim design As cHanko = New cHanko().XmlLoad(DesignFolder & "NoDayHanko.xml")
        Dim imagePath As String = SpecialDirectories.Temp & "\Hanko.wmf"
        ' GDI+ takes the path as written, so a blank image put there first shows that Main wrote it.
        Call New Bitmap(1, 1).Save(imagePath)

        ' Main must overwrite imagePath, so the size check below fails if the 1×1 placeholder is
        ' still there.
        mdlCreateNoDayHanko.Main()

        Using stamp As New Bitmap(imagePath)
            Assert.Equal(New Size(196, 196), stamp.Size)
            ' Pixel (0, 0) is a corner outside the circle, and an alpha of 0 there means the
            ' background was left transparent.
            Assert.Equal(0, stamp.GetPixel(0, 0).A)
            ' With a 196-pixel image the vertical middle is 196 / 2 = 98, so (2, 98) lies on the
            ' left edge of the circle and must be ink.
            Assert.Equal(Color.FromName(design.ImageColor).ToArgb(), stamp.GetPixel(2, 98).ToArgb())
        End Using
    End Sub
End Class

Public Class HankoRulesTests
    ''' <summary>
    ''' Any colour other than white counts as ink, so anti-aliased edge pixels also count.
    ''' </summary>
    Private Shared Function Ink(ByVal picture As PictureBox, ByVal x As Integer, ByVal y As Integer) As Boolean
        Return DirectCast(picture.Image, Bitmap).GetPixel(x, y).ToArgb() <> Color.White.ToArgb()
    End Function

    <Fact>
    Public Sub CircleThickRefusesEvenValuesAlsoFromAFile()
        ' The test starts from the valid value 5 so that a rejected assignment can be seen as no
        ' change.
        Dim hanko As New cHanko With {.CircleThick = 5}
        ' Assigning an even value opens a box captioned エラー. The answerer presses OK on it so that
        ' the setter can return.
        Using dialogs As New DialogAnswerer(DialogAnswerer.Reply(DialogResult.OK))
            hanko.CircleThick = 4
            Assert.Equal({"エラー"}, dialogs.Captions)
        End Using
        Assert.Equal(5, hanko.CircleThick)

        Dim evenFile As String = Path.GetTempFileName()
        ' This copy of the NoDay design differs only in CircleThick, from 5 to 4. It relies on the
        ' file holding exactly "<CircleThick>5<".
        File.WriteAllText(evenFile, File.ReadAllText(CreateNoDayHankoTests.DesignFolder & "NoDayHanko.xml").Replace("<CircleThick>5<", "<CircleThick>4<"))
        ' Loading may open more than one box, so two OK answers are queued and the check uses
        ' Contains rather than Equal.
        Using dialogs As New DialogAnswerer(DialogAnswerer.Reply(DialogResult.OK), DialogAnswerer.Reply(DialogResult.OK))
            Assert.NotEqual(4, hanko.XmlLoad(evenFile).CircleThick)
            Assert.Contains("エラー", dialogs.Captions)
        End Using
        File.Delete(evenFile)
    End Sub

    <Fact>
    Public Sub XmlSaveThenXmlLoadGivesBackEveryField()
        ' CircleThick takes only odd values, so it is set to 7 directly and checked on its own,
        ' apart from the loop over cBaseHanko's public fields.
        Dim saved As New cHanko With {.CircleThick = 7}
        Dim fields() As FieldInfo = GetType(cBaseHanko).GetFields()
        For i As Integer = 0 To fields.Length - 1
            Select Case fields(i).FieldType
                ' Every field gets a value that differs from its default and from the others. A
                ' string gets its own name, a Boolean True, and a Short or Byte i + 1. A Single
                ' gets i + 0.5, so for i = 3 it is 3.5.
                Case GetType(String) : fields(i).SetValue(saved, fields(i).Name)
                Case GetType(Boolean) : fields(i).SetValue(saved, True)
                Case GetType(Short) : fields(i).SetValue(saved, CShort(i + 1))
                Case GetType(Byte) : fields(i).SetValue(saved, CByte(i + 1))
                Case GetType(Single) : fields(i).SetValue(saved, i + 0.5F)
            End Select
        Next
        Dim file As String = Path.GetTempFileName()

        saved.XmlSave(file, saved)
        Dim loaded As cHanko = saved.XmlLoad(file)

        IO.File.Delete(file)
        Assert.Equal(7, loaded.CircleThick)
        For Each field As FieldInfo In fields
            Assert.Equal(field.GetValue(saved), field.GetValue(loaded))
        Next
    End Sub

    <Fact>
    Public Sub DateLinesAreChordsAtTheirHeightAboveAndBelowTheCentre()
        Dim picture As New PictureBox With {.Width = 196, .Height = 196}
        ' The circle's centre is at 98, so a DayLineHeight of 30 puts the upper line at 98 − 30 =
        ' 68. The half-chord there is about √(98² − 30²) ≈ 93, so the line spans roughly x = 5 to
        ' 191 and covers x = 20, 98 and 176.
        Dim hanko As New cHanko With {.ImageColor = "Red", .CircleThick = 5, .DayLineVisible = True, .DayLineHeight = 30, .DayLineThick = 3}

        hanko.DrawHankoImage(picture)

        For Each x As Integer In {20, 98, 176}
            Assert.True(Ink(picture, x, 68))
            Assert.True(Ink(picture, x, 127))
        Next
        ' Row 64 is 4 pixels above the upper line, beyond its thickness of 3. The centre row 98
        ' lies between the two lines, so both must stay white.
        Assert.False(Ink(picture, 98, 64))
        Assert.False(Ink(picture, 98, 98))
    End Sub

    <Fact>
    Public Sub TextIsDrawnAtItsPositionTimesItsScale()
        Dim picture As New PictureBox With {.Width = 196, .Height = 196}
        ' With a scale of 20, the test expects the glyph to start near (100, 80), which is X = 50
        ' and Y = 40 doubled. No ink may appear left of 98 or above 78.
        Dim hanko As New cHanko With {.ImageColor = "Red", .CircleThick = 1, .Upp1Visible = True, .Upp1Text = "見",
            .Upp1FontName = "IPAGothic", .Upp1FontSize = 12, .Upp1X = 50, .Upp1Y = 40, .Upp1XScale = 20, .Upp1YScale = 20}

        hanko.DrawHankoImage(picture)

        Dim inkLeft, inkAbove, inkInside As Boolean
        For y As Integer = 30 To 130
            For x As Integer = 30 To 150
                If Ink(picture, x, y) Then
                    If x < 98 Then inkLeft = True
                    If y < 78 Then inkAbove = True
                    If x >= 100 And y >= 80 Then inkInside = True
                End If
            Next
        Next
        Assert.False(inkLeft)
        Assert.False(inkAbove)
        Assert.True(inkInside)
    End Sub
End Class

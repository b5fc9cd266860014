Imports System.IO
Imports System.Reflection
Imports Hanko_de_Pon

''' <summary>
''' xUnit builds a new instance for each test, so every test gets a fresh editor that Dispose throws
''' away.
''' </summary>
Public Class EditorTests
    Implements IDisposable

    Private ReadOnly DesignFolder As String = CreateNoDayHankoTests.DesignFolder
    Private ReadOnly Editor As New frmEditHanko

    Public Sub New()
        Editor.Show()
        ' Show runs the form's Load, and DoEvents lets the pending messages run, so the preview
        ' image exists before any pixel is read.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Editor.Dispose()
    End Sub

    ''' <summary>The design the editor holds.</summary>
    Private Function Design() As cHanko
        ' The editor keeps its design in the non-public instance field Hanko, which is read by
        ' reflection to check values that no control shows.
        Return CType(GetType(frmEditHanko).GetField("Hanko", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Editor), cHanko)
    End Function

    Private Function LoadDesign(ByVal fileName As String) As cHanko
        Return New cHanko().XmlLoad(DesignFolder & fileName)
    End Function

    Private Function Pixel(ByVal x As Integer, ByVal y As Integer) As Integer
        Return DirectCast(Editor.picPreview.Image, Bitmap).GetPixel(x, y).ToArgb()
    End Function

    ''' <summary>Runs the change and checks that it redrew the preview.</summary>
    Private Sub AssertRedraws(ByVal change As Action)
        ' Both snapshots are encoded as PNG bytes, so a change anywhere in the image counts. An
        ' identical redraw fails the check.
        Dim before As New MemoryStream, after As New MemoryStream
        Editor.picPreview.Image.Save(before, Imaging.ImageFormat.Png)
        change()
        Editor.picPreview.Image.Save(after, Imaging.ImageFormat.Png)
        Assert.NotEqual(before.ToArray(), after.ToArray())
    End Sub

    Private Sub SwitchDesign(ByVal index As Integer, ByVal answer As DialogResult)
        Using dialogs As New DialogAnswerer(DialogAnswerer.Reply(answer))
            Editor.cmbEditHanko.SelectedIndex = index
            ' Changing the design asks exactly one 確認 question, and the answer passed in decides
            ' whether the switch happens.
            Assert.Equal({"確認"}, dialogs.Captions)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningFillsTheControlsFromTheNoDayDesignAndDrawsIt()
        Dim expected As cHanko = LoadDesign("NoDayHanko.xml")

        Assert.Contains("Red", Editor.cmbImageColor.Items.Cast(Of String))
        Assert.DoesNotContain("Transparent", Editor.cmbImageColor.Items.Cast(Of String))
        Assert.DoesNotContain(Editor.cmbImageColor.Items.Cast(Of String), Function(name) Color.FromName(name).IsSystemColor)
        Assert.Equal(expected.ImageColor, Editor.cmbImageColor.SelectedItem)
        ' The spin box shows half the odd thickness, rounded up. A CircleThick of 5 shows (5 + 1)
        ' / 2 = 3.
        Assert.Equal((expected.CircleThick + 1) / 2, Editor.nudCircleThick.Value)
        Assert.Equal(expected.Upp1Text, Editor.txtCharText.Text)
        ' The NoDay design has 4 character entries, while the Day design has a fifth entry for the
        ' date at index 4.
        Assert.Equal(4, Editor.cmbEditChar.Items.Count)
        Assert.Equal(Color.FromName(expected.ImageColor).ToArgb(), Pixel(2, Editor.picPreview.Height \ 2))
    End Sub

    <Fact>
    Public Sub SwitchingTheDesignLoadsItsFileAfterTheConfirmation()
        SwitchDesign(1, DialogResult.Yes)
        Assert.Equal(LoadDesign("DayHanko.xml").Upp1Text, Editor.txtCharText.Text)
        Assert.Equal(5, Editor.cmbEditChar.Items.Count)
        Assert.True(Editor.chkDayLineVisible.Enabled And Editor.chkDayGetNow.Enabled And Editor.cmbDayFormat.Enabled)

        SwitchDesign(2, DialogResult.No)
        ' Answering No puts the combo back on the Day design, and the held design keeps the Day
        ' design's text.
        Assert.Equal(1, Editor.cmbEditHanko.SelectedIndex)
        Assert.Equal(LoadDesign("DayHanko.xml").Btm1Text, Design().Btm1Text)

        SwitchDesign(2, DialogResult.Yes)
        Assert.Equal(LoadDesign("FreeHanko.xml").Upp1Text, Editor.txtCharText.Text)

        SwitchDesign(0, DialogResult.Yes)
        Assert.Equal(4, Editor.cmbEditChar.Items.Count)
        ' Going back to the NoDay design disables every date control again.
        Assert.False(Editor.chkDayLineVisible.Enabled Or Editor.nudDayLineHeight.Enabled Or Editor.chkDayGetNow.Enabled Or Editor.cmbDayFormat.Enabled)
    End Sub

    <Fact>
    Public Sub ColourAndCircleThicknessRedrawTheCircle()
        Dim middle As Integer = Editor.picPreview.Height \ 2

        Editor.cmbImageColor.SelectedItem = "Blue"
        Assert.Equal("Blue", Design().ImageColor)
        Assert.Equal(Color.Blue.ToArgb(), Pixel(2, middle))

        Assert.Equal(Color.White.ToArgb(), Pixel(15, middle))
        ' The spin box maps to an odd thickness as 2 × 10 − 1 = 19, which widens the ring until it
        ' covers x = 15.
        Editor.nudCircleThick.Value = 10
        Assert.Equal(19, Design().CircleThick)
        Assert.Equal(Color.Blue.ToArgb(), Pixel(15, middle))
    End Sub

    <Fact>
    Public Sub DateLineVisibilityHeightAndThicknessRedrawTheLine()
        SwitchDesign(1, DialogResult.Yes)
        Dim middle As Integer = Editor.picPreview.Width \ 2
        ' The upper date line is drawn DayLineHeight pixels above the centre row.
        Dim lineY As Integer = middle - Design().DayLineHeight
        Dim red As Integer = Color.Red.ToArgb(), white As Integer = Color.White.ToArgb()
        Assert.Equal(red, Pixel(middle, lineY))

        Editor.chkDayLineVisible.Checked = False
        Assert.Equal(white, Pixel(middle, lineY))
        Editor.chkDayLineVisible.Checked = True

        Editor.nudDayLineHeight.Value = 50
        Assert.Equal(50, Design().DayLineHeight)
        Assert.Equal(red, Pixel(middle, middle - 50))
        ' Moving the height to 50 leaves the old line position white, so the line moves rather
        ' than being copied.
        Assert.Equal(white, Pixel(middle, lineY))

        Assert.Equal(white, Pixel(middle, middle - 50 + 4))
        Editor.nudDayLineThick.Value = 5
        ' A spin value of 5 gives 2 × 5 − 1 = 9. The thicker line then reaches 4 pixels below its
        ' centre, which was white at the old thickness.
        Assert.Equal(9, Design().DayLineThick)
        Assert.Equal(red, Pixel(middle, middle - 50 + 4))
    End Sub

    <Fact>
    Public Sub CharTabEditsTheEntryChosenAndRedraws()
        Editor.cmbEditChar.SelectedIndex = 1

        AssertRedraws(Sub() Editor.chkCharVisible.Checked = True)
        Assert.True(Design().Upp2Visible)
        AssertRedraws(Sub() Editor.txtCharText.Text = "受付")
        Assert.Equal("受付", Design().Upp2Text)
        AssertRedraws(Sub()
                          Editor.trkX.Value = 90
                          ' Setting TrackBar.Value does not raise Scroll, so OnScroll is invoked
                          ' to act like a drag. That event is what copies the value to nudX and
                          ' the design.
                          GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Editor.trkX, {EventArgs.Empty})
                      End Sub)
        Assert.Equal(90, Editor.nudX.Value)
        Assert.Equal(90, Design().Upp2X)
        AssertRedraws(Sub() Editor.nudY.Value = 30)
        Assert.Equal(30, Editor.trkY.Value)
        Assert.Equal(30, Design().Upp2Y)
        AssertRedraws(Sub() Editor.nudXScale.Value = 20)
        AssertRedraws(Sub() Editor.nudYScale.Value = 15)
        Assert.Equal({20, 15}, {Design().Upp2XScale, Design().Upp2YScale})
        Assert.Equal({20, 15}, {Editor.trkXScale.Value, Editor.trkYScale.Value})
        ' Editing entry 1 (Upp2) must leave Upp1 untouched.
        Assert.Equal("見本", Design().Upp1Text)

        Editor.cmbEditChar.SelectedIndex = 0
        AssertRedraws(Sub() Editor.chkCharVisible.Checked = False)
        Assert.False(Design().Upp1Visible)
        Assert.False(Editor.txtCharText.Enabled)
    End Sub

    <Fact>
    Public Sub FontDialogSetsTheEntrysFontAndCancelChangesNothing()
        Dim openedWith As String = Nothing
        ' PerformClick does nothing unless the button can be selected, so the tab that holds
        ' btnFont is shown and laid out first.
        Editor.tabPage.SelectedTab = Editor.tabpChar
        Application.DoEvents()

        Using dialogs As New DialogAnswerer(Sub(dialog)
                                                 Dim fontDialog As frmFont = DirectCast(dialog, frmFont)
                                                 ' This records the name and size the font dialog
                                                 ' opened with, before they are changed.
                                                 openedWith = fontDialog.cmbFontName.SelectedItem & " " & fontDialog.nudFontSize.Value
                                                 fontDialog.cmbFontName.SelectedItem = "IPAGothic"
                                                 fontDialog.nudFontSize.Value = 20
                                                 fontDialog.btnOK.PerformClick()
                                             End Sub)
            AssertRedraws(Sub() Editor.btnFont.PerformClick())
        End Using
        Dim expected As cHanko = LoadDesign("NoDayHanko.xml")
        Assert.Equal(expected.Upp1FontName & " " & expected.Upp1FontSize, openedWith)
        ' The size is compared as text so that the Single 20 matches without any float comparison.
        Assert.Equal({"IPAGothic", "20"}, {Design().Upp1FontName, Design().Upp1FontSize.ToString})

        Using dialogs As New DialogAnswerer(Sub(dialog)
                                                 Dim fontDialog As frmFont = DirectCast(dialog, frmFont)
                                                 fontDialog.cmbFontName.SelectedItem = "IPAMincho"
                                                 fontDialog.nudFontSize.Value = 30
                                                 fontDialog.btnCancel.PerformClick()
                                             End Sub)
            Editor.btnFont.PerformClick()
            ' Cancel closes the only box, captioned フォント, and the checks after it show the design
            ' unchanged.
            Assert.Equal({"フォント"}, dialogs.Captions)
        End Using
        Assert.Equal({"IPAGothic", "20"}, {Design().Upp1FontName, Design().Upp1FontSize.ToString})
    End Sub

    <Fact>
    Public Sub DateTabReformatsTheDateText()
        SwitchDesign(1, DialogResult.Yes)
        Editor.cmbEditChar.SelectedIndex = 4
        ' While "get now" is checked, the date entry shows today's date in its format and cannot
        ' be typed in.
        Assert.Equal(Format(Now, "yy/MM/dd"), Editor.txtCharText.Text)
        Assert.False(Editor.txtCharText.Enabled)

        AssertRedraws(Sub() Editor.cmbDayFormat.SelectedItem = "yyyy/MM/dd")
        Assert.Equal(Format(Now, "yyyy/MM/dd"), Design().DayText)
        Assert.Equal(Design().DayText, Editor.txtCharText.Text)

        Editor.chkDayGetNow.Checked = False
        Assert.True(Editor.txtCharText.Enabled)
        Editor.txtCharText.Text = "2020/01/05"
        ' With "get now" off, changing the format re-parses the typed date. So 2020/01/05 in
        ' yy/M/d becomes 20/1/5.
        AssertRedraws(Sub() Editor.cmbDayFormat.SelectedItem = "yy/M/d")
        Assert.Equal("20/1/5", Design().DayText)
        Assert.Equal("20/1/5", Editor.txtCharText.Text)

        Editor.chkDayGetNow.Checked = True
        Assert.Equal(Format(Now, "yy/M/d"), Editor.txtCharText.Text)
    End Sub

    <Fact>
    Public Sub UpdateSavesTheDesignEditedToItsOwnFileAfterTheConfirmation()
        Dim files() As String = {"NoDayHanko.xml", "DayHanko.xml", "FreeHanko.xml"}
        ' Updating writes into the program folder, so every design file is backed up here and
        ' written back in Finally, even when an assertion fails.
        Dim originals = files.Select(Function(name) File.ReadAllBytes(DesignFolder & name)).ToArray()
        Try
            SwitchDesign(1, DialogResult.Yes)
            Editor.cmbImageColor.SelectedItem = "Green"
            Using dialogs As New DialogAnswerer(DialogAnswerer.Reply(DialogResult.No))
                Editor.btnUpdate.PerformClick()
                Assert.Equal({"確認"}, dialogs.Captions)
            End Using
            ' Answering No at the confirmation leaves the file byte-for-byte unchanged.
            Assert.Equal(originals(1), File.ReadAllBytes(DesignFolder & files(1)))

            Using dialogs As New DialogAnswerer(DialogAnswerer.Reply(DialogResult.Yes), DialogAnswerer.Reply(DialogResult.OK))
                Editor.btnUpdate.PerformClick()
                ' Answering Yes saves the design and then shows a 報告 box, which the second answer
                ' closes.
                Assert.Equal({"確認", "報告"}, dialogs.Captions)
            End Using
            Assert.Equal("Green", LoadDesign("DayHanko.xml").ImageColor)
            ' Only the file of the design being edited changes, and the other two stay
            ' byte-identical.
            Assert.Equal(originals(0), File.ReadAllBytes(DesignFolder & files(0)))
            Assert.Equal(originals(2), File.ReadAllBytes(DesignFolder & files(2)))
        Finally
            For i As Integer = 0 To files.Length - 1
                File.WriteAllBytes(DesignFolder & files(i), originals(i))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ClosingAsksAndDecliningKeepsTheEditorOpen()
        Using dialogs As New DialogAnswerer(DialogAnswerer.Reply(DialogResult.No), DialogAnswerer.Reply(DialogResult.No))
            Editor.btnClose.PerformClick()
            Editor.Close()
            ' Both the button and Close ask 確認. Answering No each time keeps the form open and not
            ' disposed.
            Assert.Equal({"確認", "確認"}, dialogs.Captions)
        End Using
        Assert.False(Editor.IsDisposed)
        Assert.True(Editor.Visible)
    End Sub

    <Fact>
    Public Sub ClosingEndsTheProgramOnYes()
        ' BeginInvoke queues the click so it runs once Application.Run's message loop has started.
        ' Answering Yes then ends that loop and disposes the editor.
        Editor.BeginInvoke(New Action(AddressOf Editor.btnClose.PerformClick))
        Using dialogs As New DialogAnswerer(DialogAnswerer.Reply(DialogResult.Yes))
            Application.Run(Editor)
            Assert.Equal({"確認"}, dialogs.Captions)
        End Using
        Assert.True(Editor.IsDisposed)
    End Sub

    <Fact>
    Public Sub EnterMovesTheFocusToTheNextControl()
        Editor.ActiveControl = Editor.cmbEditHanko
        ' &H100 is the Win32 WM_KEYDOWN message. It is fed straight to the combo's WndProc so the
        ' Enter key goes through the control's own handling.
        Dim enter As Message = Message.Create(Editor.cmbEditHanko.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Editor.cmbEditHanko, {enter})
        Assert.Same(Editor.tabPage, Editor.ActiveControl)
    End Sub
End Class

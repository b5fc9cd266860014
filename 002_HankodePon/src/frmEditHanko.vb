' Edits the design of three seal images, each kept in its own XML file whose path is chosen by the
' index of cmbEditHanko. Picking a seal loads its file into the shared Hanko object and copies its
' values into the controls. Each control's change handler writes its value back into the matching
' Hanko property and redraws the preview through DrawHanko. The character tab edits one text slot
' at a time, chosen by the cmbEditChar index, and CharTabPageUpdate fills the controls from that
' slot. Edits stay in memory until the update button saves them, and FrmLoadFlg holds off drawing
' until loading is done.
Imports Hanko_de_Pon.cHanko

Public Class frmEditHanko

    ''↓変数宣言
    Private Hanko As New cHanko
    ''' <summary>
    ''' Three paths with indices 0 to 2, read with cmbEditHanko.SelectedIndex, so the combo's item
    ''' order must match this array.
    ''' </summary>
    Private XmlPath(2) As String
    ''' <summary>
    ''' Font of the character slot being edited. CharTabPageUpdate refreshes it, it is offered to
    ''' frmFont as the default, and it is replaced when that dialog returns OK.
    ''' </summary>
    Private DlgFontName As String
    Private DlgFontSize As Single
    ''' <summary>
    ''' Stays True until Load finishes. DrawHanko does nothing while it is set, and the
    ''' seal-selection handler uses it to let the first fill at index 0 run.
    ''' </summary>
    Private FrmLoadFlg As Boolean = True
    ''' <summary>
    ''' Index of the last seal the user accepted. It is compared with the new selection to detect a
    ''' real change, and it is restored when the user declines to switch.
    ''' </summary>
    Private BkEditHanko As Integer = 0

    ''' <summary>
    ''' Added to the switch-seal and exit confirmations because both paths drop unsaved edits.
    ''' </summary>
    Private Shared AlertMsg As String = vbCrLf & vbCrLf & "【注意】" & vbCrLf & _
            "　更新ボタンをクリックしていない場合、" & vbCrLf & _
            "　変更した内容があってもすべて破棄されます。"

#Region "initialize"
    ''' <summary>
    ''' フォームロード時に初期化
    ''' </summary>
    ''' <remarks>色コンボボックス作成時に隠しカラーを省く</remarks>
    Private Sub frmEditHanko_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SuspendLayout()

        Dim strColor As String
        Dim colColor As Color

        ' 選択できるシステム色を列挙して表示する
        cmbImageColor.BeginUpdate()
        '取得できるシステム色をすべて取得する
        For Each strColor In System.Enum.GetNames(GetType(KnownColor))
            '色を取得
            colColor = Color.FromName(strColor)
            If colColor.IsSystemColor Or strColor = "Transparent" Then
                'colColor.IsSystemColorがTrue、つまり、
                'ダイアログやボタン等の色はコンボには入れない
                '透明の設定も外す
            Else
                ' The color's name string is stored, and that same string goes into
                ' Hanko.ImageColor. When a seal is loaded, its saved name is matched against these
                ' items through SelectedItem.
                cmbImageColor.Items.Add(strColor)
            End If
        Next
        cmbImageColor.EndUpdate()

        ' All three files sit in a fixed subfolder under the Program Files special directory.
        With My.Computer.FileSystem.SpecialDirectories
            XmlPath(0) = .ProgramFiles & "\Hanko_de_Pon\NoDayHanko.xml"
            XmlPath(1) = .ProgramFiles & "\Hanko_de_Pon\DayHanko.xml"
            XmlPath(2) = .ProgramFiles & "\Hanko_de_Pon\FreeHanko.xml"
        End With

        ' Seal 0 is loaded before the combo is set. The object XmlLoad returns replaces the Hanko
        ' reference.
        Hanko = Hanko.XmlLoad(XmlPath(0))

        ' If this changes the selection, the handler runs while FrmLoadFlg is still True and
        ' BkEditHanko equals 0, so there is no prompt. It reloads file 0 and fills the controls,
        ' and each fill skips drawing.
        Me.cmbEditHanko.SelectedIndex = 0

        FrmLoadFlg = False

        ' With the flag cleared, the preview is drawn once for the loaded seal.
        Call DrawHanko()
        Me.ResumeLayout(False)
    End Sub
#End Region

#Region "AppExit"
    ''' <summary>
    ''' フォームクロージングで終了処理
    ''' </summary>
    ''' <param name="e"></param>
    Private Sub frmEditHanko_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only closes started by the user are intercepted. The close is always cancelled here, and
        ' AppExit alone decides whether the whole application ends.
        If e.CloseReason = CloseReason.UserClosing Then
            Call AppExit()
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' [ENTER]キーで次のコントロールへフォーカスを移動する
    ''' </summary>
    Private Sub frmEditHanko_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moves focus forward through tab-stop controls, including nested ones, and wraps back
            ' to the first control after the last.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
#End Region

#Region "Hanko edit button"
    Private Sub cmbEditHanko_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEditHanko.SelectedIndexChanged
        ' On a real change the user must confirm. Setting the index back re-enters this handler
        ' with equal indices, and because FrmLoadFlg is then False it leaves at the Exit Sub below
        ' without reloading.
        If BkEditHanko <> cmbEditHanko.SelectedIndex Then
            If vbYes <> MsgBox("電子印の編集対象を変更します。" & vbCrLf & _
                               "よろしいですか？" & AlertMsg, vbQuestion + vbYesNo, "確認") Then
                cmbEditHanko.SelectedIndex = BkEditHanko
                Exit Sub
            End If
        ElseIf FrmLoadFlg = False Then
            Exit Sub
        End If

        BkEditHanko = cmbEditHanko.SelectedIndex

        ' Seals 1 and 2 enable the date-line and date controls and gain a "日付" slot in cmbEditChar
        ' at index 4. Seal 0 disables those controls.
        If cmbEditHanko.SelectedIndex <> 0 Then
            chkDayLineVisible.Enabled = True
            nudDayLineHeight.Enabled = True
            nudDayLineThick.Enabled = True

            ' The count check keeps the date entry from being added twice when switching from seal
            ' 1 to seal 2.
            If cmbEditChar.Items.Count <= 4 Then
                cmbEditChar.Items.Add("日付")
            End If
            chkDayGetNow.Enabled = True
            cmbDayFormat.Enabled = True
        Else
            chkDayLineVisible.Enabled = False
            nudDayLineHeight.Enabled = False
            nudDayLineThick.Enabled = False

            ' Type 0 has no date line. Remove does nothing when the entry is not present.
            cmbEditChar.Items.Remove("日付")

            chkDayGetNow.Enabled = False
            cmbDayFormat.Enabled = False
        End If

        ' Reloading from the file replaces the in-memory Hanko, which discards every edit not yet
        ' saved with the update button.
        Hanko = Hanko.XmlLoad(XmlPath(cmbEditHanko.SelectedIndex))

        ' The preview is drawn before the controls are filled. Each assignment below that changes
        ' a control's value fires its handler, which writes the same value back and redraws again.
        Call DrawHanko()

        With Hanko
            cmbImageColor.SelectedItem = .ImageColor
            ' The control shows half the stored thickness, rounded up. A stored 5 shows as 3, and
            ' the handler maps 3 back with 3*2-1 = 5.
            nudCircleThick.Value = (.CircleThick + 1) / 2
            chkDayLineVisible.Checked = .DayLineVisible
            nudDayLineHeight.Value = .DayLineHeight
            nudDayLineThick.Value = (.DayLineThick + 1) / 2
            chkDayGetNow.Checked = .DayGetNow
            cmbDayFormat.SelectedItem = .DayFormat
        End With

        ' If the slot index is already 0 this raises no event, so the slot controls are refreshed
        ' explicitly on the next line.
        cmbEditChar.SelectedIndex = 0
        Call CharTabPageUpdate()

    End Sub
#End Region

#Region "Colorline tab"
    ''' <summary>
    ''' 外円線の色変更時にはんこ更新
    ''' </summary>
    Private Sub cmbImageColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImageColor.SelectedIndexChanged
        Hanko.ImageColor = cmbImageColor.SelectedItem.ToString
        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' 外円線の太さ変更時にはんこ更新
    ''' </summary>
    Private Sub nudCircleThick_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudCircleThick.ValueChanged
        ' This is the inverse of the display mapping. A value of 3 is stored as 5, and
        ' Convert.ToByte rounds any fractional result.
        Hanko.CircleThick = Convert.ToByte(nudCircleThick.Value * 2 - 1)
        Call DrawHanko()
    End Sub


#End Region

#Region "DayLine tab"
    ''' <summary>
    ''' 日付の線を表示ON/OFF
    ''' </summary>
    Private Sub chkDayLineVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDayLineVisible.CheckedChanged
        nudDayLineHeight.Enabled = chkDayLineVisible.Checked
        nudDayLineThick.Enabled = chkDayLineVisible.Checked
        Hanko.DayLineVisible = chkDayLineVisible.Checked
        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' 日付の線の高さを設定
    ''' </summary>
    Private Sub nudDayLineHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDayLineHeight.ValueChanged
        Hanko.DayLineHeight = Convert.ToInt16(nudDayLineHeight.Value)
        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' 日付の線の太さを設定
    ''' </summary>
    Private Sub nudDayLineThick_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDayLineThick.ValueChanged
        ' Uses the same halving mapping as the circle thickness: displayed 2 is stored as 3.
        Hanko.DayLineThick = Convert.ToByte(nudDayLineThick.Value * 2 - 1)
        Call DrawHanko()
    End Sub


#End Region

#Region "Char tab"
    ''' <summary>
    ''' 文字タブで編集対象を変更する
    ''' </summary>
    Private Sub cmbEditChar_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEditChar.SelectedIndexChanged
        Call CharTabPageUpdate()
    End Sub

    ''' <summary>
    ''' 文字表示ON/OFF
    ''' </summary>
    Private Sub chkCharVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCharVisible.CheckedChanged
        With chkCharVisible
            txtCharText.Enabled = .Checked
            trkX.Enabled = .Checked
            nudX.Enabled = .Checked
            trkY.Enabled = .Checked
            nudY.Enabled = .Checked
            trkXScale.Enabled = .Checked
            nudXScale.Enabled = .Checked
            trkYScale.Enabled = .Checked
            nudYScale.Enabled = .Checked
            btnFont.Enabled = .Checked
        End With
        ' For the date slot in current-date mode the text box stays disabled, because its text is
        ' generated from the current date.
        If cmbEditChar.SelectedIndex > 3 And Hanko.DayGetNow = True Then
            txtCharText.Enabled = False
        End If
        With Hanko
            ' Slot mapping used here and in every handler below: 0 Upp1, 1 Upp2, 2 Btm1, 3 Btm2, 4
            ' Day. The fifth case only occurs for seals that have the date entry.
            Select Case cmbEditChar.SelectedIndex
                Case 0
                    .Upp1Visible = chkCharVisible.Checked
                Case 1
                    .Upp2Visible = chkCharVisible.Checked
                Case 2
                    .Btm1Visible = chkCharVisible.Checked
                Case 3
                    .Btm2Visible = chkCharVisible.Checked
                Case 4
                    .DayVisible = chkCharVisible.Checked
            End Select
        End With
        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' 文字の内容を設定
    ''' </summary>
    Private Sub txtCharText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCharText.TextChanged
        ' This also fires when CharTabPageUpdate or DayNowControl set the text, and then it stores
        ' that text into the current slot.
        With Hanko
            Select Case cmbEditChar.SelectedIndex
                Case 0
                    .Upp1Text = txtCharText.Text
                Case 1
                    .Upp2Text = txtCharText.Text
                Case 2
                    .Btm1Text = txtCharText.Text
                Case 3
                    .Btm2Text = txtCharText.Text
                Case 4
                    .DayText = txtCharText.Text
            End Select
        End With
        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' 横位置 ※スクロール連動
    ''' </summary>
    Private Sub trkX_Scroll( _
                   ByVal sender As System.Object, ByVal e As System.EventArgs) _
                   Handles trkX.Scroll
        ' The slider only updates the number box. The box's ValueChanged handler does the Hanko
        ' update and the redraw.
        nudX.Value = trkX.Value
    End Sub

    ''' <summary>
    ''' 縦位置 ※スクロール連動
    ''' </summary>
    Private Sub trkY_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkY.Scroll
        nudY.Value = trkY.Value
    End Sub

    ''' <summary>
    ''' 横伸縮 ※スクロール連動
    ''' </summary>
    Private Sub trkXScale_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkXScale.Scroll
        nudXScale.Value = trkXScale.Value
    End Sub

    ''' <summary>
    ''' 縦伸縮 ※スクロール連動
    ''' </summary>
    Private Sub trkYScale_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkYScale.Scroll
        nudYScale.Value = trkYScale.Value
    End Sub

    ''' <summary>
    ''' 横位置 ※更新連動
    ''' </summary>
    Private Sub nudX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudX.ValueChanged
        ' Code that sets a TrackBar value does not raise Scroll, so syncing the slider here does
        ' not loop back.
        trkX.Value = Convert.ToInt32(nudX.Value)
        With Hanko
            Select Case cmbEditChar.SelectedIndex
                Case 0
                    .Upp1X = Convert.ToInt16(nudX.Value)
                Case 1
                    .Upp2X = Convert.ToInt16(nudX.Value)
                Case 2
                    .Btm1X = Convert.ToInt16(nudX.Value)
                Case 3
                    .Btm2X = Convert.ToInt16(nudX.Value)
                Case 4
                    .DayX = Convert.ToInt16(nudX.Value)
            End Select
        End With
        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' 縦位置 ※更新連動
    ''' </summary>
    Private Sub nudY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudY.ValueChanged
        trkY.Value = Convert.ToInt32(nudY.Value)
        With Hanko
            Select Case cmbEditChar.SelectedIndex
                Case 0
                    .Upp1Y = Convert.ToInt16(nudY.Value)
                Case 1
                    .Upp2Y = Convert.ToInt16(nudY.Value)
                Case 2
                    .Btm1Y = Convert.ToInt16(nudY.Value)
                Case 3
                    .Btm2Y = Convert.ToInt16(nudY.Value)
                Case 4
                    .DayY = Convert.ToInt16(nudY.Value)
            End Select
        End With

        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' 横伸縮 ※更新連動
    ''' </summary>
    Private Sub nudXScale_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudXScale.ValueChanged
        trkXScale.Value = Convert.ToInt32(nudXScale.Value)
        With Hanko
            Select Case cmbEditChar.SelectedIndex
                Case 0
                    ' Convert.ToByte rounds the decimal value, so scale values are stored as whole
                    ' numbers from 0 to 255.
                    .Upp1XScale = Convert.ToByte(nudXScale.Value)
                Case 1
                    .Upp2XScale = Convert.ToByte(nudXScale.Value)
                Case 2
                    .Btm1XScale = Convert.ToByte(nudXScale.Value)
                Case 3
                    .Btm2XScale = Convert.ToByte(nudXScale.Value)
                Case 4
                    .DayXScale = Convert.ToByte(nudXScale.Value)
            End Select
        End With
        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' 縦伸縮 ※更新連動
    ''' </summary>
    Private Sub nudYScale_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudYScale.ValueChanged
        trkYScale.Value = Convert.ToInt32(nudYScale.Value)
        With Hanko
            Select Case cmbEditChar.SelectedIndex
                Case 0
                    .Upp1YScale = Convert.ToByte(nudYScale.Value)
                Case 1
                    .Upp2YScale = Convert.ToByte(nudYScale.Value)
                Case 2
                    .Btm1YScale = Convert.ToByte(nudYScale.Value)
                Case 3
                    .Btm2YScale = Convert.ToByte(nudYScale.Value)
                Case 4
                    .DayYScale = Convert.ToByte(nudYScale.Value)
            End Select
        End With
        Call DrawHanko()
    End Sub

    ''' <summary>
    ''' フォント設定実行ボタン
    ''' </summary>
    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        Dim frmFont As New frmFont
        frmFont.DefaultFontName = DlgFontName
        frmFont.DefaultFontSize = DlgFontSize
        ' The chosen font is read straight from the dialog's controls after OK. Cancel leaves both
        ' the slot and the Dlg fields unchanged.
        If frmFont.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DlgFontName = frmFont.cmbFontName.SelectedItem.ToString
            DlgFontSize = frmFont.nudFontSize.Value
            With Hanko
                Select Case cmbEditChar.SelectedIndex
                    Case 0
                        .Upp1FontName = DlgFontName
                        .Upp1FontSize = DlgFontSize
                    Case 1
                        .Upp2FontName = DlgFontName
                        .Upp2FontSize = DlgFontSize
                    Case 2
                        .Btm1FontName = DlgFontName
                        .Btm1FontSize = DlgFontSize
                    Case 3
                        .Btm2FontName = DlgFontName
                        .Btm2FontSize = DlgFontSize
                    Case 4
                        .DayFontName = DlgFontName
                        .DayFontSize = DlgFontSize
                End Select
            End With
            Call DrawHanko()
        End If
    End Sub

#End Region

#Region "Day Tab"
    Private Sub chkDayGetNow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDayGetNow.CheckedChanged
        ' Store the mode first, because DayNowControl rebuilds DayText from it.
        Hanko.DayGetNow = chkDayGetNow.Checked
        Call DayNowControl()
    End Sub

    Private Sub cmbDayFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDayFormat.SelectedIndexChanged
        ' The selected item is used as a format pattern for Format, both here and in
        ' CharTabPageUpdate.
        Hanko.DayFormat = cmbDayFormat.SelectedItem
        Call DayNowControl()
    End Sub

#End Region

#Region "Sub Procedure"
    ''' <summary>
    ''' Copies the selected slot's values into the controls. The cmbEditChar index is already set,
    ''' so any handler fired by these assignments writes the same values back into the same slot.
    ''' </summary>
    Private Sub CharTabPageUpdate()
        ' Clears a disabled state left by the date slot. Slot 4 sets it again from DayGetNow at
        ' the end.
        txtCharText.Enabled = True
        With Hanko
            Select Case cmbEditChar.SelectedIndex
                Case 0
                    chkCharVisible.Checked = .Upp1Visible
                    txtCharText.Text = .Upp1Text
                    nudX.Value = .Upp1X
                    nudY.Value = .Upp1Y
                    nudXScale.Value = .Upp1XScale
                    nudYScale.Value = .Upp1YScale
                    DlgFontName = .Upp1FontName
                    DlgFontSize = .Upp1FontSize
                Case 1
                    chkCharVisible.Checked = .Upp2Visible
                    txtCharText.Text = .Upp2Text
                    nudX.Value = .Upp2X
                    nudY.Value = .Upp2Y
                    nudXScale.Value = .Upp2XScale
                    nudYScale.Value = .Upp2YScale
                    DlgFontName = .Upp2FontName
                    DlgFontSize = .Upp2FontSize
                Case 2
                    chkCharVisible.Checked = .Btm1Visible
                    txtCharText.Text = .Btm1Text
                    nudX.Value = .Btm1X
                    nudY.Value = .Btm1Y
                    nudXScale.Value = .Btm1XScale
                    nudYScale.Value = .Btm1YScale
                    DlgFontName = .Btm1FontName
                    DlgFontSize = .Btm1FontSize
                Case 3
                    chkCharVisible.Checked = .Btm2Visible
                    txtCharText.Text = .Btm2Text
                    nudX.Value = .Btm2X
                    nudY.Value = .Btm2Y
                    nudXScale.Value = .Btm2XScale
                    nudYScale.Value = .Btm2YScale
                    DlgFontName = .Btm2FontName
                    DlgFontSize = .Btm2FontSize
                Case 4
                    chkCharVisible.Checked = .DayVisible
                    txtCharText.Text = .DayText
                    nudX.Value = .DayX
                    nudY.Value = .DayY
                    nudXScale.Value = .DayXScale
                    nudYScale.Value = .DayYScale
                    DlgFontName = .DayFontName
                    DlgFontSize = .DayFontSize
                    If .DayGetNow = True Then
                        ' In current-date mode the box shows the current date in DayFormat instead
                        ' of the stored text. TextChanged then writes that into DayText.
                        txtCharText.Text = Format(Now, .DayFormat)
                    End If
                    txtCharText.Enabled = Not .DayGetNow
            End Select
        End With
    End Sub
    ''
    ''' <summary>
    '''  日付タブのシステム現在日付切替部分の制御部
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DayNowControl()
        ' When the date slot is hidden, only the redraw below runs.
        If Hanko.DayVisible = True Then
            Dim DayDate As Date
            ' The old text is parsed before it can be overwritten. In manual mode a parsable date
            ' is re-rendered in the new DayFormat, and text that does not parse is left as it is.
            Dim DayTextValid As Boolean = IsDate(Hanko.DayText)
            If DayTextValid Then
                DayDate = CDate(Hanko.DayText)
            End If
            If Hanko.DayGetNow = True Then
                Hanko.DayText = Format(Now, Hanko.DayFormat)
                ' Indices 0 to 3 mean the text box holds another slot's text. Only its enabled
                ' state is adjusted, and the date is updated in Hanko alone.
                If cmbEditChar.SelectedIndex > 3 Then
                    txtCharText.Text = Hanko.DayText
                    txtCharText.Enabled = False
                Else
                    txtCharText.Enabled = chkCharVisible.Checked
                End If
            Else
                If DayTextValid Then
                    Hanko.DayText = Format(DayDate, Hanko.DayFormat)
                End If
                If cmbEditChar.SelectedIndex > 3 Then
                    txtCharText.Text = Hanko.DayText
                End If
                txtCharText.Enabled = chkCharVisible.Checked
            End If
        End If
        Call DrawHanko()
    End Sub

    ''
    ''' <summary>
    ''' はんこ描画ラッパー
    ''' </summary>
    ''' <remarks>入れ子表示防止などの必要性から</remarks>
    Private Sub DrawHanko()
        ' Skipped while loading, so filling the controls in Load does not draw partly set seals
        ' onto picPreview.
        If FrmLoadFlg = True Then
            Exit Sub
        End If
        Hanko.DrawHankoImage(picPreview)
    End Sub
#End Region

#Region "Form Button"
    ''' <summary>
    ''' XMLの更新ボタン実行時
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If MsgBox("電子印「" & cmbEditHanko.SelectedItem & "」に関する設定を更新します。" & vbCrLf & _
                  "よろしいですか？", vbQuestion + vbYesNo, "確認") = vbYes Then
            ' Writes the in-memory Hanko to the file of the selected seal. This is the only place
            ' edits are kept.
            Hanko.XmlSave(XmlPath(cmbEditHanko.SelectedIndex), Hanko)
            MsgBox("電子印「" & cmbEditHanko.SelectedItem & "」に関する設定の更新は終了しました。", vbInformation, "報告")
        End If
    End Sub

    ''' <summary>
    ''' 編集モード終了
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Shares the same confirmation as closing the window.
        Call AppExit()
    End Sub

    ''' <summary>
    ''' 編集モードを終了
    ''' </summary>
    Private Sub AppExit()
        If MsgBox("デザイン編集を終了します。" & vbCrLf & _
                  "よろしいですか？" & AlertMsg, vbQuestion + vbYesNo, "確認") = vbYes Then
            ' Ends the whole application, not just this form. Answering No leaves the editor open
            ' with its edits still in memory.
            Application.Exit()
        End If
    End Sub
#End Region

End Class

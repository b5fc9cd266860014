Public Class frmFont

    ''' <summary>
    ''' The font the dialog opens with. The caller sets both before ShowDialog.
    ''' </summary>
    Public DefaultFontName As String
    Public DefaultFontSize As Single

    ''' <summary>
    ''' フォームロード時に初期化
    ''' </summary>
    Private Sub frmFont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim fntFamily As FontFamily

        ' インストールされているフォントを列挙する
        cmbFontName.BeginUpdate()
        For Each fntFamily In FontFamily.Families
            cmbFontName.Items.Add(fntFamily.Name)
        Next
        cmbFontName.EndUpdate()

        ' A font that is not installed selects the first family, so OK always hands back a name.
        cmbFontName.SelectedItem = DefaultFontName
        If cmbFontName.SelectedIndex < 0 Then
            cmbFontName.SelectedIndex = 0
        End If
        nudFontSize.Value = Convert.ToDecimal(DefaultFontSize)
    End Sub

End Class

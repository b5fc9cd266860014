' Loads stamp settings from NoDayHanko.xml under Program Files\Hanko_de_Pon and draws them on an
' off-screen 196 by 196 PictureBox. It then writes the result as Hanko.wmf in the temp folder.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Module mdlCreateNoDayHanko
    <STAThread()> _
    Public Sub Main()
        Dim Hanko As New cHanko
        Dim pictureboxHanko As New PictureBox
        pictureboxHanko.Width = 196
        pictureboxHanko.Height = 196

        ' XmlLoad returns a new object; the instance created above only serves to call it.
        Hanko = Hanko.XmlLoad(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Hanko_de_Pon\NoDayHanko.xml")

        Hanko.DrawHankoImage(pictureboxHanko)
        Dim bmpTransHanko As New Bitmap(pictureboxHanko.Image)
        ' The white background laid down by DrawHankoImage becomes transparent, along with any
        ' other pure white pixels.
        bmpTransHanko.MakeTransparent(Color.White)
        bmpTransHanko.Save(My.Computer.FileSystem.SpecialDirectories.Temp & "\Hanko.wmf", ImageFormat.Wmf)
        bmpTransHanko.Dispose()
        pictureboxHanko.Dispose()
    End Sub
End Module

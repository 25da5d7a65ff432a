Imports System.Drawing.Imaging
Imports System.IO
Imports Xunit

''' <summary>
''' Each test builds its own form, and SaveWritesBothImagesInTheProgramFolder deletes the two files
''' it writes once it has compared them.
''' </summary>
Public Class MeldaVelBMPTests

    ''' <summary>Starts the program's way, through My.MyApplication, and hands back its main form.</summary>
    Private Class Start
        Inherits Global.texttobmp.My.MyApplication

        ''' <summary>
        ''' Calls the protected OnCreateMainForm, which is meant to set MainForm, and returns it, so
        ''' the test gets the form the program itself would open.
        ''' </summary>
        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Private Shared Function Shown() As MeldaVelBMP
        ' The form is shown before the text is set, so the change to "AB12" reaches a form that is
        ' already loaded.
        Dim form As New MeldaVelBMP()
        form.Show()
        form.TextBox1.Text = "AB12"
        Return form
    End Function

    ''' <summary>One character a pixel, "1" for white, row after row.</summary>
    Private Shared Function Pixels(ByVal image As Image) As String
        ' Copying into a new Bitmap lets GetPixel read any source format, including 1-bit indexed
        ' images.
        Dim bitmap As New Bitmap(image)
        Dim text As New System.Text.StringBuilder()
        For y As Integer = 0 To bitmap.Height - 1
            For x As Integer = 0 To bitmap.Width - 1
                ' Only red is tested, which is enough for pure black and white images.
                text.Append(If(bitmap.GetPixel(x, y).R > 127, "1", "0"))
            Next x
        Next y
        Return text.ToString()
    End Function

    <Fact>
    Public Sub StartOpensTheFormWithBothLogos()
        Dim form As MeldaVelBMP = New Start().CreateMainForm()

        Assert.Equal("DDP Image Generator", form.Text)
        Assert.NotNull(form.PictureBox2.Image)
        Assert.NotNull(form.PictureBox3.Image)
    End Sub

    <Fact>
    Public Sub TypingDrawsTheTextInBothPreviews()
        Dim form As MeldaVelBMP = Shown()

        Assert.Contains("0", Pixels(form.PictureBox1.Image))
        Assert.Contains("1", Pixels(form.PictureBox4.Image))

        form.TextBox1.Text = ""
        ' An empty text gives a plain white PictureBox1 and a plain black PictureBox4, so
        ' PictureBox1 draws dark text on white and PictureBox4 light text on black. 2560 is 80 ×
        ' 32 pixels.
        Assert.Equal(New String("1"c, 2560), Pixels(form.PictureBox1.Image))
        Assert.Equal(New String("0"c, 2560), Pixels(form.PictureBox4.Image))
    End Sub

    <Fact>
    Public Sub SizeAndFontRedrawBothPreviews()
        Dim form As MeldaVelBMP = Shown()
        Dim white As String = Pixels(form.PictureBox1.Image)
        Dim black As String = Pixels(form.PictureBox4.Image)

        form.SFont.Value = 16
        Assert.NotEqual(white, Pixels(form.PictureBox1.Image))
        Assert.NotEqual(black, Pixels(form.PictureBox4.Image))
        white = Pixels(form.PictureBox1.Image)
        black = Pixels(form.PictureBox4.Image)

        form.ComboBox1.SelectedIndex = 1
        Assert.NotEqual(white, Pixels(form.PictureBox1.Image))
        Assert.NotEqual(black, Pixels(form.PictureBox4.Image))
    End Sub

    <Fact>
    Public Sub EachQualityRedrawsOnlyItsOwnPreview()
        Dim form As MeldaVelBMP = Shown()
        Dim white As Image = form.PictureBox1.Image
        Dim whitePixels As String = Pixels(white)
        Dim black As Image = form.PictureBox4.Image

        form.QualityWhite.Value = 100
        Assert.NotEqual(whitePixels, Pixels(form.PictureBox1.Image))
        ' Assert.Same compares references, so this passes only if the black preview was not
        ' replaced at all.
        Assert.Same(black, form.PictureBox4.Image)
        white = form.PictureBox1.Image

        ' 1000 is above 765, the largest red + green + blue sum, so under ConvertToBitonal's rule
        ' no pixel can be white.
        form.QualityBlack.Value = 1000
        Assert.Equal(New String("0"c, 2560), Pixels(form.PictureBox4.Image))
        Assert.Same(white, form.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub SaveWritesBothImagesInTheProgramFolder()
        Dim form As MeldaVelBMP = Shown()
        Dim whiteFile As String = Path.Combine(Application.StartupPath, "AB12.bmp")
        Dim blackFile As String = Path.Combine(Application.StartupPath, "AB12 on.bmp")

        form.Button1.PerformClick()

        ' The bitmaps are disposed before File.Delete, because a Bitmap loaded from a file keeps
        ' that file open.
        Using white As New Bitmap(whiteFile), black As New Bitmap(blackFile)
            Assert.Equal(New Size(80, 32), white.Size)
            Assert.Equal(PixelFormat.Format1bppIndexed, white.PixelFormat)
            Assert.Equal(PixelFormat.Format1bppIndexed, black.PixelFormat)
            Assert.Equal(Pixels(form.PictureBox1.Image), Pixels(white))
            Assert.Equal(Pixels(form.PictureBox4.Image), Pixels(black))
        End Using
        File.Delete(whiteFile)
        File.Delete(blackFile)
    End Sub

    <Fact>
    Public Sub SaveFailsForATextThatCannotBeAFileName()
        Dim form As MeldaVelBMP = Shown()
        form.TextBox1.Text = "X/Y"

        ' A slash cannot appear in a file name, so saving "X/Y" is expected to throw. ThrowsAny
        ' also accepts derived exception types.
        Assert.ThrowsAny(Of Exception)(Sub() form.SaveWhite())
    End Sub

    <Fact>
    Public Sub ConverterMakesOneBitImageWhiteOnlyAboveTheThreshold()
        ' A width of 10 needs two bytes per row, so x = 8 is written into the high bit of the
        ' second byte.
        Dim original As New Bitmap(10, 2)
        original.SetPixel(0, 0, Color.FromArgb(100, 100, 100))
        original.SetPixel(8, 1, Color.FromArgb(101, 100, 100))

        Dim result As Bitmap = BitonalConverter.Converter.ConvertToBitonal(original, 300)

        Assert.Equal(PixelFormat.Format1bppIndexed, result.PixelFormat)
        Assert.Equal(original.Size, result.Size)
        ' (0,0) sums to 300, which is not above 300, so it stays black. (8,1) sums to 301 and
        ' turns white. Untouched pixels are transparent black, which sums to 0.
        Assert.Equal("0000000000" + "0000000010", Pixels(result))
    End Sub

End Class

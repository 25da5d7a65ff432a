' Renders the text typed into the form as two 80 by 32 pixel images, white text on black and black
' text on white, passes each through BitonalConverter with its own quality setting, and shows them
' as previews or writes them as BMP files. Changes to the text, font name or font size redraw both
' previews, while each quality control redraws only the image it feeds. Button1 saves both images
' under the typed text in the startup folder. If that raises an error, AlternativeSave asks for a
' name, stores it in the shared NewName field, and the SaveNew pair saves under that name instead.
' Every render method repeats the same draw, convert and dispose sequence, so a change to size,
' layout or colours has to be made in each copy.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO


Public Class MeldaVelBMP

    ''' <summary>
    ''' File name entered at AlternativeSave's prompt and read by both SaveNewWhite and
    ''' SaveNewBlack, so it must be set before either runs; a re-prompt overwrites it for both.
    ''' </summary>
    Dim NewName As String
    'Creates Image Based on Text and Settings

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim l As Integer
        Dim i As Integer
        Dim x As Integer

        l = Len(TextBox1.Text)

        For i = 1 To l
            x = Asc(Mid(TextBox1.Text, i, 1))

            If (x > 47 And x < 57) Then
            ElseIf (x >= 64 And x < 123) Then

            End If
        Next i

        ' Both previews are rebuilt on every keystroke, each reading the current text, font name
        ' and size straight from the controls.
        CreateBlackImage()
        CreateWhiteImage()
    End Sub


    ''' <summary>
    ''' Builds the black-background preview: white text drawn onto a black 80 by 32 bitmap, reduced
    ''' with BitonalConverter at the QualityBlack setting and placed in PictureBox4.
    ''' </summary>
    Public Sub CreateBlackImage()

        Dim bitmap As System.Drawing.Bitmap
        Dim imgSfont As String
        Dim imgScolor As Color
        Dim TText As String
        Dim imgFntsize As Integer
        Dim imgHeight As Integer
        Dim imgWidth As Integer
        Dim canvas As Graphics
        Dim printFont As Font
        Dim printBrush As SolidBrush
        Dim printCentre As PointF
        Dim printBkBrush As SolidBrush
        Dim strFormat As StringFormat

        TText = TextBox1.Text
        imgScolor = Color.White
        imgSfont = ComboBox1.Text
        imgFntsize = Convert.ToInt32(SFont.Value)
        imgHeight = 32
        imgWidth = 80
        bitmap = New System.Drawing.Bitmap(imgWidth, imgHeight)
        canvas = Graphics.FromImage(bitmap)
        ' The size is in points, so a large SFont value can give text wider than the 80 pixel
        ' bitmap, and anything past the edges is lost.
        printFont = New Font(imgSfont, imgFntsize)
        ' (40, 16) is half of 80 by 32. With both alignments set to Center below, this point
        ' becomes the middle of the text rather than its top-left corner, so the string sits
        ' centred in the bitmap.
        printCentre = New PointF(40, 16)
        printBrush = New SolidBrush(imgScolor)
        printBkBrush = New SolidBrush(Color.Black)

        strFormat = New StringFormat(StringFormatFlags.NoClip)
        strFormat.LineAlignment = StringAlignment.Center
        strFormat.Alignment = StringAlignment.Center
        printBkBrush.Color = Color.Black
        ' A new Bitmap starts fully transparent, so the background is filled explicitly before the
        ' text is drawn on top of it.
        canvas.FillRectangle(printBkBrush, 0, 0, imgWidth, imgHeight)
        canvas.DrawString(TText, printFont, printBrush, printCentre, strFormat)
        ' The GDI+ drawing objects are released as soon as drawing ends; only the bitmap outlives
        ' this block.
        canvas.Dispose()
        printFont.Dispose()
        printBrush.Dispose()
        printBkBrush.Dispose()
        strFormat.Dispose()
        ' Keeps the drawn bitmap so it can be disposed once the converter's result has replaced it
        ' in the bitmap variable.
        Dim drawn As System.Drawing.Bitmap = bitmap
        bitmap = BitonalConverter.Converter.ConvertToBitonal(bitmap, Convert.ToInt32(QualityBlack.Value))
        drawn.Dispose()
        ' The previous preview is disposed before it is replaced, so repeated redraws do not pile
        ' up bitmaps. From here on the new bitmap belongs to the PictureBox and must not be
        ' disposed in this method.
        If PictureBox4.Image IsNot Nothing Then PictureBox4.Image.Dispose()
        PictureBox4.Image = bitmap

    End Sub

    ''' <summary>
    ''' Mirror of CreateBlackImage with the colours swapped: black text on white, converted at the
    ''' QualityWhite setting and shown in PictureBox1.
    ''' </summary>
    Public Sub CreateWhiteImage()

        Dim bitmap As System.Drawing.Bitmap
        Dim imgSfont As String
        Dim imgScolor As Color
        Dim TText As String
        Dim imgFntsize As Integer
        Dim imgHeight As Integer
        Dim imgWidth As Integer
        Dim canvas As Graphics
        Dim printFont As Font
        Dim printBrush As SolidBrush
        Dim printCentre As PointF
        Dim printBkBrush As SolidBrush
        Dim strFormat As StringFormat

        TText = TextBox1.Text
        imgScolor = Color.Black
        imgSfont = ComboBox1.Text
        imgFntsize = Convert.ToInt32(SFont.Value)
        imgHeight = 32
        imgWidth = 80
        bitmap = New System.Drawing.Bitmap(imgWidth, imgHeight)
        canvas = Graphics.FromImage(bitmap)
        printFont = New Font(imgSfont, imgFntsize)
        printCentre = New PointF(40, 16)
        printBrush = New SolidBrush(imgScolor)
        printBkBrush = New SolidBrush(Color.White)

        strFormat = New StringFormat(StringFormatFlags.NoClip)
        strFormat.LineAlignment = StringAlignment.Center
        strFormat.Alignment = StringAlignment.Center

        printBkBrush.Color = Color.White
        canvas.FillRectangle(printBkBrush, 0, 0, imgWidth, imgHeight)
        canvas.DrawString(TText, printFont, printBrush, printCentre, strFormat)
        canvas.Dispose()
        printFont.Dispose()
        printBrush.Dispose()
        printBkBrush.Dispose()
        strFormat.Dispose()
        Dim drawn As System.Drawing.Bitmap = bitmap
        bitmap = BitonalConverter.Converter.ConvertToBitonal(bitmap, Convert.ToInt32(QualityWhite.Value))
        drawn.Dispose()

        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = bitmap

    End Sub
    
    'Overall Text Settings Changed 
    Private Sub SFont_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SFont.ValueChanged
        ' Font size affects both images, so both are redrawn. The quality handlers below redraw
        ' only the image their own setting feeds.
        CreateBlackImage()
        CreateWhiteImage()
    End Sub

    ''' <summary>
    ''' Saves both variants under a name taken from the text. Any runtime error raised inside
    ''' SaveWhite or SaveBlack jumps to notextbox. Examples are characters a file name cannot
    ''' contain, or a font size the Font constructor rejects.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Creates the images and Saves them to the Working Directory

        On Error GoTo notextbox
        ' SaveWhite runs first, so if SaveBlack then fails, the white file has already been
        ' written under the text before the fallback prompt appears.
        SaveWhite()
        SaveBlack()
        Exit Sub

notextbox:
        ' The fallback asks for a file name and saves both images again under it. The text drawn
        ' in the images stays that of TextBox1.
        AlternativeSave()

    End Sub

    ''' <summary>
    ''' Changing the font family changes the text in both images, so both are redrawn.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CreateBlackImage()
        CreateWhiteImage()
    End Sub

    Private Sub QualityBlack_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QualityBlack.ValueChanged
        CreateBlackImage()

    End Sub

    Private Sub QualityWhite_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QualityWhite.ValueChanged
        CreateWhiteImage()

    End Sub

    ''' <summary>
    ''' Redraws the white-background image the same way as CreateWhiteImage and writes it as the
    ''' text plus .bmp in the application's startup folder; text AB gives AB.bmp. It never touches
    ''' PictureBox1.
    ''' </summary>
    Public Sub SaveWhite()

        Dim bitmap As System.Drawing.Bitmap
        Dim imgSfont As String
        Dim imgScolor As Color
        Dim TText As String
        Dim imgFntsize As Integer
        Dim imgHeight As Integer
        Dim imgWidth As Integer
        Dim canvas As Graphics
        Dim printFont As Font
        Dim printBrush As SolidBrush
        Dim printCentre As PointF
        Dim printBkBrush As SolidBrush
        Dim strFormat As StringFormat

        'Variables for for the textbox data
        TText = TextBox1.Text
        imgScolor = Color.Black
        imgSfont = ComboBox1.Text
        imgFntsize = Convert.ToInt32(SFont.Value)
        imgHeight = 32
        imgWidth = 80
        'Creates the bitmap then adds the text and formatting to it
        bitmap = New System.Drawing.Bitmap(imgWidth, imgHeight)
        canvas = Graphics.FromImage(bitmap)
        printFont = New Font(imgSfont, imgFntsize)
        printCentre = New PointF(40, 16)
        printBrush = New SolidBrush(imgScolor)
        printBkBrush = New SolidBrush(Color.White)

        strFormat = New StringFormat(StringFormatFlags.NoClip)
        strFormat.LineAlignment = StringAlignment.Center
        strFormat.Alignment = StringAlignment.Center

        printBkBrush.Color = Color.White
        canvas.FillRectangle(printBkBrush, 0, 0, imgWidth, imgHeight)
        canvas.DrawString(TText, printFont, printBrush, printCentre, strFormat)
        canvas.Dispose()
        printFont.Dispose()
        printBrush.Dispose()
        printBkBrush.Dispose()
        strFormat.Dispose()
        Dim drawn As System.Drawing.Bitmap = bitmap
        bitmap = BitonalConverter.Converter.ConvertToBitonal(bitmap, Convert.ToInt32(QualityWhite.Value))
        drawn.Dispose()

        'Saves The Image to the working directory
        bitmap.Save(Application.StartupPath + Path.DirectorySeparatorChar + TText + ".bmp", ImageFormat.Bmp)
        ' Nothing else holds this bitmap once it is written, so it is disposed here.
        bitmap.Dispose()


    End Sub

    ''' <summary>
    ''' Writes the black-background image as the text plus " on.bmp", so text AB gives AB on.bmp
    ''' next to SaveWhite's AB.bmp. Unlike SaveWhite, it also refreshes PictureBox4 with the
    ''' converted bitmap, which is why the bitmap is not disposed after saving.
    ''' </summary>
    Public Sub SaveBlack()

        Dim bitmap As System.Drawing.Bitmap
        Dim imgSfont As String
        Dim imgScolor As Color
        Dim TText As String
        Dim imgFntsize As Integer
        Dim imgHeight As Integer
        Dim imgWidth As Integer
        Dim canvas As Graphics
        Dim printFont As Font
        Dim printBrush As SolidBrush
        Dim printCentre As PointF
        Dim printBkBrush As SolidBrush
        Dim strFormat As StringFormat
        'Variables for for the textbox data
        TText = TextBox1.Text
        imgScolor = Color.White
        imgSfont = ComboBox1.Text
        imgFntsize = Convert.ToInt32(SFont.Value)
        imgHeight = 32
        imgWidth = 80
        bitmap = New System.Drawing.Bitmap(imgWidth, imgHeight)
        canvas = Graphics.FromImage(bitmap)
        printFont = New Font(imgSfont, imgFntsize)
        printCentre = New PointF(40, 16)
        printBrush = New SolidBrush(imgScolor)
        printBkBrush = New SolidBrush(Color.Black)

        strFormat = New StringFormat(StringFormatFlags.NoClip)
        strFormat.LineAlignment = StringAlignment.Center
        strFormat.Alignment = StringAlignment.Center

        printBkBrush.Color = Color.Black
        canvas.FillRectangle(printBkBrush, 0, 0, imgWidth, imgHeight)
        canvas.DrawString(TText, printFont, printBrush, printCentre, strFormat)
        canvas.Dispose()
        printFont.Dispose()
        printBrush.Dispose()
        printBkBrush.Dispose()
        strFormat.Dispose()
        Dim drawn As System.Drawing.Bitmap = bitmap
        bitmap = BitonalConverter.Converter.ConvertToBitonal(bitmap, Convert.ToInt32(QualityBlack.Value))
        drawn.Dispose()
        ' The old preview is disposed before the bitmap about to be saved takes its place.
        If PictureBox4.Image IsNot Nothing Then PictureBox4.Image.Dispose()
        PictureBox4.Image = bitmap

        'Saves The Image to the working directory
        bitmap.Save(Application.StartupPath + Path.DirectorySeparatorChar + TText + " on.bmp", ImageFormat.Bmp)


    End Sub

    ''' <summary>
    ''' Prompts for a file name into NewName, then saves the white and black images under it, in
    ''' that order.
    ''' </summary>
    Public Sub AlternativeSave()
        NewName = InputBox("Please select a name for this image", "File Name Error", "")
        SaveNewWhite()
        SaveNewBlack()

    End Sub

    ''' <summary>
    ''' Renders exactly as SaveWhite does, but names the file NewName.bmp instead of using the text.
    ''' </summary>
    Public Sub SaveNewWhite()

        Dim bitmap As System.Drawing.Bitmap
        Dim imgSfont As String
        Dim imgScolor As Color
        Dim TText As String
        Dim imgFntsize As Integer
        Dim imgHeight As Integer
        Dim imgWidth As Integer
        Dim canvas As Graphics
        Dim printFont As Font
        Dim printBrush As SolidBrush
        Dim printCentre As PointF
        Dim printBkBrush As SolidBrush
        Dim strFormat As StringFormat

        'Variables for for the textbox data
        TText = TextBox1.Text
        imgScolor = Color.Black
        imgSfont = ComboBox1.Text
        imgFntsize = Convert.ToInt32(SFont.Value)
        imgHeight = 32
        imgWidth = 80
        'Creates the bitmap then adds the text and formatting to it
        bitmap = New System.Drawing.Bitmap(imgWidth, imgHeight)
        canvas = Graphics.FromImage(bitmap)
        printFont = New Font(imgSfont, imgFntsize)
        printCentre = New PointF(40, 16)
        printBrush = New SolidBrush(imgScolor)
        printBkBrush = New SolidBrush(Color.White)

        strFormat = New StringFormat(StringFormatFlags.NoClip)
        strFormat.LineAlignment = StringAlignment.Center
        strFormat.Alignment = StringAlignment.Center

        printBkBrush.Color = Color.White
        canvas.FillRectangle(printBkBrush, 0, 0, imgWidth, imgHeight)
        canvas.DrawString(TText, printFont, printBrush, printCentre, strFormat)
        canvas.Dispose()
        printFont.Dispose()
        printBrush.Dispose()
        printBkBrush.Dispose()
        strFormat.Dispose()
        Dim drawn As System.Drawing.Bitmap = bitmap
        bitmap = BitonalConverter.Converter.ConvertToBitonal(bitmap, Convert.ToInt32(QualityWhite.Value))
        drawn.Dispose()

        'Saves The Image to the working directory
        On Error GoTo notext
        ' The handler is enabled only just before this line, so only a failure while saving or
        ' disposing leads to the retry. Errors during drawing go to the caller.
        bitmap.Save(Application.StartupPath + Path.DirectorySeparatorChar + NewName + ".bmp", ImageFormat.Bmp)
        bitmap.Dispose()
        Exit Sub
notext:
        MsgBox("Please Enter A Valid File Name")
        ' The retry calls AlternativeSave again, which runs both SaveNew methods with the new
        ' name. When that returns, the first AlternativeSave still goes on to call SaveNewBlack,
        ' which reads the same shared NewName.
        AlternativeSave()
    End Sub

    ''' <summary>
    ''' Same as SaveBlack, but names the file NewName plus " on.bmp". It also replaces the
    ''' PictureBox4 preview, which then owns the bitmap.
    ''' </summary>
    Public Sub SaveNewBlack()

        Dim bitmap As System.Drawing.Bitmap
        Dim imgSfont As String
        Dim imgScolor As Color
        Dim TText As String
        Dim imgFntsize As Integer
        Dim imgHeight As Integer
        Dim imgWidth As Integer
        Dim canvas As Graphics
        Dim printFont As Font
        Dim printBrush As SolidBrush
        Dim printCentre As PointF
        Dim printBkBrush As SolidBrush
        Dim strFormat As StringFormat

        'Variables for for the textbox data
        TText = TextBox1.Text
        imgScolor = Color.White
        imgSfont = ComboBox1.Text
        imgFntsize = Convert.ToInt32(SFont.Value)
        imgHeight = 32
        imgWidth = 80
        'Creates the bitmap then adds the text and formatting to it
        bitmap = New System.Drawing.Bitmap(imgWidth, imgHeight)
        canvas = Graphics.FromImage(bitmap)
        printFont = New Font(imgSfont, imgFntsize)
        printCentre = New PointF(40, 16)
        printBrush = New SolidBrush(imgScolor)
        printBkBrush = New SolidBrush(Color.Black)

        strFormat = New StringFormat(StringFormatFlags.NoClip)
        strFormat.LineAlignment = StringAlignment.Center
        strFormat.Alignment = StringAlignment.Center

        printBkBrush.Color = Color.Black
        canvas.FillRectangle(printBkBrush, 0, 0, imgWidth, imgHeight)
        canvas.DrawString(TText, printFont, printBrush, printCentre, strFormat)
        canvas.Dispose()
        printFont.Dispose()
        printBrush.Dispose()
        printBkBrush.Dispose()
        strFormat.Dispose()
        Dim drawn As System.Drawing.Bitmap = bitmap
        bitmap = BitonalConverter.Converter.ConvertToBitonal(bitmap, Convert.ToInt32(QualityBlack.Value))
        drawn.Dispose()
        ' The preview is replaced before saving. This method sets no On Error, so a failed save
        ' below is raised to the caller rather than prompting for another name.
        If PictureBox4.Image IsNot Nothing Then PictureBox4.Image.Dispose()
        PictureBox4.Image = bitmap

        'Saves The Image to the working directory
        bitmap.Save(Application.StartupPath + Path.DirectorySeparatorChar + NewName + " on.bmp", ImageFormat.Bmp)
    End Sub

End Class

' Shared settings and helpers for resizing images and saving them to disk. ReSizeImage returns a
' new bitmap stretched to a given size. SavePhoto redraws an image into a 24-bit bitmap of w by h,
' then writes it to dest in a format chosen from dest's extension, taking the JPEG quality from
' Form1's combo box and the source unit from the module field myunit. CheckFileType filters file
' names by extension.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.IO
Module FuncModule
    Public imagename As String
    ''' <summary>
    ''' SavePhoto passes this as the unit of its source rectangle; with Pixel, that rectangle spans
    ''' the whole img.Width by img.Height.
    ''' </summary>
    Public myunit As GraphicsUnit = GraphicsUnit.Pixel
    Public rsize As Boolean = False
    Public mySelectedExtension As String = "jpg"

    ''' <summary>
    ''' The result is a Bitmap typed as Object and is not disposed here, so the caller owns it.
    ''' </summary>
    Public Function ReSizeImage(ByVal myimage As Image, ByVal mywidth As Integer, ByVal myheight As Integer) As Object
        ' bmp is a working copy that is disposed after drawing; myimage itself is left open.
        Dim bmp As New Bitmap(myimage)
        Dim grph As Graphics
        Dim img As Bitmap

        ' A zero or negative size makes the Bitmap constructor throw, and nothing here catches it.
        img = New Bitmap(mywidth, myheight)

        grph = Graphics.FromImage(img)

        grph.InterpolationMode = InterpolationMode.HighQualityBicubic

        ' Stretches the full source into mywidth by myheight; the aspect ratio is not preserved.
        grph.DrawImage(bmp, New Rectangle(0, 0, mywidth, myheight), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
        grph.Dispose()
        bmp.Dispose()
        Return img
    End Function

    ''' <summary>
    ''' Returns True only if every step through the save completes; any exception shows its message
    ''' in a box and returns False.
    ''' </summary>
    Public Function SavePhoto(ByVal dest As String, ByVal w As Integer, ByVal h As Integer, ByVal img As Image) As Boolean
        Dim res As Boolean = False
        Try
            Dim saveToBMP As Boolean = False
            Dim saveToJPG As Boolean = False
            Dim saveToGIF As Boolean = False
            Dim saveToICO As Boolean = False
            Dim saveToEMF As Boolean = False
            Dim saveToWMF As Boolean = False
            Dim saveToPNG As Boolean = False
            Dim saveToTIFF As Boolean = False
            Dim saveToExif As Boolean = False

            ' Non-numeric combo text makes CInt throw; the Catch below shows its message and nothing
            ' is saved.
            Dim myquality As Integer = CInt(Form1.jpgQualityComboBox.Text)

            Dim thumb As New Bitmap(w, h, PixelFormat.Format24bppRgb)
            ' This changes only the stored DPI, not the pixel size.
            thumb.SetResolution(72, 72)

            ' Copy the old image to the new (thumb)
            Dim destRect As New Rectangle(0, 0, w, thumb.Height)

            Dim g As Graphics = Graphics.FromImage(thumb)

            g.SmoothingMode = SmoothingMode.AntiAlias
            g.CompositingQuality = CompositingQuality.HighQuality
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.CompositingMode = CompositingMode.SourceOver

            g.DrawImage(img, destRect, 0, 0, img.Width, img.Height, myunit)
            g.Dispose()

            Dim encoderArray As ImageCodecInfo() = ImageCodecInfo.GetImageEncoders()

            Dim jgpEncoder As ImageCodecInfo = Nothing
            Dim i As Integer = 0

            Dim vfileformat = dest
            ' The extension is the text after the last dot, lower-cased, so "C:\pics\Photo.JPEG"
            ' gives "jpeg". A path with no dot gives LastIndexOf -1, so the whole lower-cased path
            ' is tested, matches no case and falls to the JPEG branch.
            vfileformat = vfileformat.Substring(vfileformat.LastIndexOf(".") + 1).ToLower
            Select Case vfileformat
                Case "bmp"
                    saveToBMP = True

                Case "jpg", "jpeg"
                    saveToJPG = True
                Case "gif"
                    saveToGIF = True
                Case "ico"
                    saveToICO = True
                Case "emf"
                    saveToEMF = True
                Case "wmf"
                    saveToWMF = True
                Case "png"
                    saveToPNG = True
                Case "tif", "tiff"
                    saveToTIFF = True
                Case "exif"
                    saveToExif = True
            End Select

            For i = 0 To encoderArray.Length - 1
                ' If no encoder reports "JPEG", jgpEncoder stays Nothing and a JPEG Save throws into
                ' the Catch.
                If encoderArray(i).FormatDescription.Equals("JPEG") Then
                    jgpEncoder = encoderArray(i)
                    Exit For
                End If
            Next

            ' Save the thumbnail to the new path
            Dim ep As New EncoderParameters(1)
            ' Only the JPEG branch uses this parameter. For example, combo text "85" becomes 85
            ' and then 85L; the value's range is not checked here.
            ep.Param(0) = New EncoderParameter(Encoder.Quality, CLng(myquality))
            ' A bmp, gif, png or tiff extension gets its own format; any other is JPEG-encoded at the
            ' chosen quality.
            If saveToBMP Then
                thumb.Save(dest, ImageFormat.Bmp)
            ElseIf saveToGIF Then
                thumb.Save(dest, ImageFormat.Gif)
            ElseIf saveToPNG Then
                thumb.Save(dest, ImageFormat.Png)
            ElseIf saveToTIFF Then
                thumb.Save(dest, ImageFormat.Tiff)
            Else
                thumb.Save(dest, jgpEncoder, ep)
            End If
            thumb.Dispose()
            res = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Return res
    End Function

    Public Function CheckFileType(ByVal fileName As String) As Boolean
        ' The match ignores case, so "A.PNG" passes. A ".tif" file, or a name with no extension
        ' (GetExtension gives an empty string), returns False, even though SavePhoto can write
        ' TIFF.
        Select Case Path.GetExtension(fileName).ToLower()
            Case ".gif"
                Return True
            Case ".png"
                Return True
            Case ".jpg"
                Return True
            Case ".jpeg"
                Return True
            Case ".bmp"
                Return True
            Case Else
                Return False
        End Select
    End Function

End Module

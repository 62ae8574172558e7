Option Strict Off
Option Explicit On 
''' <summary>
''' Loads an image file and returns a thumbnail no larger than the requested box. The fields mWidth,
''' mHeight and mImage are shared by every call.
''' </summary>
Public Class swUtilities

    Private mImageFileName As String
    Private mWidth As Integer
    Private mHeight As Integer
    ''' <summary>
    ''' Holds the thumbnail returned last. The next GenThumbNail call disposes it, so a caller must
    ''' not keep using an earlier result.
    ''' </summary>
    Private mImage As Bitmap

    Public Name As String = "swUtilities"
    Public Sub New()

    End Sub

    Public Function GenThumbNail(ByVal FileName As String, ByVal Width As Integer, ByVal Height As Integer) As System.Drawing.Image
        Dim myCallBack As Image.GetThumbnailImageAbort

        mWidth = Width
        mHeight = Height

        If mImage IsNot Nothing Then
            mImage.Dispose()
        End If
        ' GetThumbnailImage requires an abort callback, and NeverAbort always returns False, so
        ' generation is never cancelled.
        myCallBack = AddressOf NeverAbort
        mImage = New Bitmap(FileName)
        ' This must run after the bitmap loads, because it reads mImage's size to rewrite mWidth
        ' and mHeight.
        Call AdjustAspectRatio() 'Modifies Width and Height
        Dim FullSize As Bitmap = mImage
        mImage = CType(mImage.GetThumbnailImage(mWidth, mHeight, myCallBack, IntPtr.Zero), Bitmap)
        ' The full-size bitmap is let go, and with it the file.
        FullSize.Dispose()

        Return mImage
    End Function

    Private Function NeverAbort() As Boolean
        Return False
    End Function

    Private Sub AdjustAspectRatio()
        Dim ImageWidth As Integer
        Dim ImageHeight As Integer
        Dim Ratio As Double

        ImageWidth = mImage.Size.Width
        ImageHeight = mImage.Size.Height

        ' If the image already fits within Width and Height, don't resize the image
        If (mWidth >= ImageWidth) And (mHeight >= ImageHeight) Then
            ' An image that already fits is kept at its own size and never enlarged.
            mWidth = ImageWidth
            mHeight = ImageHeight
            Return
        End If
        ' The side that overflows the box more sets the scale: 800x600 into 200x200 gives Ratio 4
        ' and a 200x150 thumbnail, 600x800 gives 150x200, and 400x300 into 200x100 gives 133x100.
        If ImageWidth / mWidth >= ImageHeight / mHeight Then ' Landscape
            Ratio = ImageWidth / mWidth
        Else 'Portrait
            Ratio = ImageHeight / mHeight
        End If
        mWidth = CInt(ImageWidth / Ratio)
        mHeight = CInt(ImageHeight / Ratio)

    End Sub
    
End Class

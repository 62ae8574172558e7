Option Strict Off
Option Explicit On 
''' <summary>
''' Shows one image in a fixed-border form whose size changes in steps. Every resize handler ends by
''' recomputing which zoom buttons stay enabled.
''' </summary>
Public Class swPictView
    Inherits System.Windows.Forms.Form

    Private mImageFileName As String
    Private mImage As Bitmap
    Private mTitle As String
    ''' <summary>
    ''' Chooses which side drives the scaling in SetAspectRatio and the Fit button.
    ''' </summary>
    Private mLandscape As Boolean
    Private mWorkingAreaLocation As Point
    ''' <summary>
    ''' Pixels added to or taken from the form's height on each Bigger or Smaller click; mZoomW is
    ''' the width counterpart.
    ''' </summary>
    Private mZoomH As Integer
    Private mZoomW As Integer

    Private mInitFormSize As Size = New Size()

    Public Sub New(ByVal FileName As String, Optional ByVal Title As String = "")
        MyBase.New()

        mImageFileName = FileName
        mTitle = Title

        InitializeComponent()

        AddHandler Me.Load, AddressOf PictureViewer_Load
    End Sub

    ' Loads the picture, sizes it to the workspace and remembers the starting size for Reset, and the
    ' screen's top left corner for Fit, whose form is as wide as the screen. One zoom step is a
    ' tenth of the starting form.
    Private Sub PictureViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        mImage = New Bitmap(IO.Path.GetFullPath(mImageFileName))
        PictBox.Image = mImage
        If mTitle <> "" Then Me.Text = mTitle
        mLandscape = mImage.Width >= mImage.Height
        mZoomH = CInt(Me.Height / 10)
        mZoomW = CInt(Me.Width / 10)
        mInitFormSize = Me.Size
        mWorkingAreaLocation = Screen.PrimaryScreen.WorkingArea.Location
        SetAspectRatio()
        AddHandler Workspace.Resize, Sub() SetAspectRatio()

        btnSmaller.Enabled = btnSmallerAccess()
        btnBigger.Enabled = btnBiggerAccess()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Hiding first takes the window off screen before Dispose tears down the form and its
        ' controls.
        Me.Hide()
        Dispose()
    End Sub

    ''' <summary>
    ''' Fills Workspace along the side that mLandscape selects and scales the other side by the same
    ''' factor: a 1000x500 image in a 291x232 workspace becomes 291x146.
    ''' </summary>
    Private Sub SetAspectRatio()
        PictBox.Width = mImage.Size.Width
        PictBox.Height = mImage.Size.Height
        If mLandscape Then 'Landscape
            PictBox.Width = Workspace.Width
            PictBox.Height = CInt((mImage.Height * (Workspace.Width / mImage.Width)))
        Else 'Portrait
            PictBox.Height = Workspace.Height
            PictBox.Width = CInt((mImage.Width * (Workspace.Height / mImage.Height)))
        End If

        ' Takes one pixel off each side per pass until both sides fit: a 1000x900 image first gets
        ' 291x262, then 30 passes give 261x232.
        While (PictBox.Width > Workspace.Width) Or (PictBox.Height > Workspace.Height)
            PictBox.Height -= 1
            PictBox.Width -= 1
        End While
    End Sub

    Private Sub btnBigger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBigger.Click
        Me.Height = Me.Height + mZoomH
        Me.Width = Me.Width + mZoomW

        btnSmaller.Enabled = btnSmallerAccess()
        btnBigger.Enabled = btnBiggerAccess()
        Application.DoEvents()
    End Sub

    Private Sub btnSmaller_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSmaller.Click
        Me.Height = Me.Height - mZoomH
        Me.Width = Me.Width - mZoomW

        btnSmaller.Enabled = btnSmallerAccess()
        btnBigger.Enabled = btnBiggerAccess()
        Application.DoEvents()
    End Sub

    Private Sub btnFitScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFitScreen.Click
        Dim FormH, FormW As Integer
        Dim NewW, NewH As Integer

        FormW = Me.Width
        FormH = Me.Height

        NewW = FormW
        NewH = FormH

        Me.Location = mWorkingAreaLocation
        If mLandscape Then 'Landscape
            NewW = System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Width
            ' Height grows by the same factor as width: a 295x269 form on a monitor 1920 pixels
            ' wide gives CInt(269 * 1920 / 295) = 1751.
            NewH = CInt(NewH * (NewW / FormW))
        Else  'Portrait
            NewH = System.Windows.Forms.SystemInformation.PrimaryMonitorMaximizedWindowSize.Height
            NewW = CInt(NewW * (NewH / FormH))
        End If

        While NewH >= System.Windows.Forms.SystemInformation.PrimaryMonitorMaximizedWindowSize.Height
            NewW -= 1
            NewH -= 1
        End While

        Me.Width = NewW - 8
        Me.Height = NewH - 8

        btnSmaller.Enabled = btnSmallerAccess()
        btnBigger.Enabled = btnBiggerAccess()
        Application.DoEvents()
    End Sub

    Public Function btnSmallerAccess() As Boolean
        btnSmallerAccess = True
        ' Disabled once another step would leave the height at 230 or less, or once the width is
        ' 338 or less, since 338 * 0.9 is under 305.
        If (Me.Height - mZoomH <= 230) Or (Me.Width * 0.9 < 305) Then btnSmallerAccess = False
    End Function
    Public Function btnBiggerAccess() As Boolean
        btnBiggerAccess = True
        ' Only the height is checked against the maximized window height.
        If Me.Height + mZoomH > System.Windows.Forms.SystemInformation.PrimaryMonitorMaximizedWindowSize.Height Then btnBiggerAccess = False
    End Function

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Restores the stored size only; the location stays where it is.
        Me.Size = mInitFormSize

        btnSmaller.Enabled = btnSmallerAccess()
        btnBigger.Enabled = btnBiggerAccess()
    End Sub

End Class

' Stand-in for Crystal Reports: the viewer control, which shows a report on one long white page
' that scrolls.
Namespace Windows.Forms

    Public Class CrystalReportViewer
        Inherits ScrollableControl

        ' Margin around the report and width of its text, in points: 6.5 inches, as on a letter
        ' page with inch margins.
        Private Const PageMargin As Single = 36
        Private Const PageWidth As Single = 468

        Private mSource As Object
        Private mLayout As CrystalReports.Engine.ReportLayout

        Public Sub New()
            Me.AutoScroll = True
            Me.BackColor = Color.White
            Me.DoubleBuffered = True
            Me.ResizeRedraw = True
        End Sub

        ''' <summary>
        ''' The report shown. Its rows are read when the viewer first paints it.
        ''' </summary>
        Public Property ReportSource() As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                mSource = value
                ClearLayout()
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim report As CrystalReports.Engine.ReportClass = TryCast(mSource, CrystalReports.Engine.ReportClass)
            If report Is Nothing Then Return
            Dim g As Graphics = e.Graphics
            Dim margin As Single = PageMargin * g.DpiX / 72
            If mLayout Is Nothing Then
                Dim width As Single = PageWidth * g.DpiX / 72
                mLayout = New CrystalReports.Engine.ReportLayout(report, g.DpiX, width)
                Me.AutoScrollMinSize = New Size(CInt(width + 2 * margin), CInt(mLayout.Height + 2 * margin))
            End If
            g.TranslateTransform(Me.AutoScrollPosition.X, Me.AutoScrollPosition.Y)
            mLayout.Draw(g, margin, margin, 0, mLayout.RowCount - 1)
        End Sub

        Private Sub ClearLayout()
            If mLayout IsNot Nothing Then mLayout.Dispose()
            mLayout = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then ClearLayout()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

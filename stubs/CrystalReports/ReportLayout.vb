' Stand-in for Crystal Reports: lays a report's rows out as lines of text and pictures for the
' viewer and for printing.
Namespace CrystalReports.Engine

    ''' <summary>
    ''' A report read once from its table: the title, the column captions (when each row is one
    ''' line) and one block per row, each with its lines and the pictures or boxes of the report's
    ''' objects. It is laid out in units of which unitsPerInch make an inch, those of the Graphics
    ''' it is drawn on (its own sizes are given in points, the report objects' in twips). Its fonts
    ''' are sized in those units too, so text is measured the same on a bitmap as on any page.
    ''' </summary>
    Friend Class ReportLayout
        Implements IDisposable

        ' In points.
        Private Const ColumnGap As Single = 12
        Private Const MaxColumn As Single = 180
        Private Const ObjectGap As Single = 6
        Private Const RowGap As Single = 4

        Private Class Block
            Public Lines As New List(Of String())
            Public Pictures As New List(Of Image)
            Public Height As Single
        End Class

        Private ReadOnly mTitleFont As Font
        Private ReadOnly mHeadFont As Font
        Private ReadOnly mFont As Font
        Private ReadOnly mFormat As New StringFormat(StringFormatFlags.NoWrap)
        Private ReadOnly mTable As DataTable
        Private ReadOnly mTitle As String
        Private ReadOnly mTitleHeight As Single
        Private ReadOnly mLineHeight As Single
        Private mHeads As Block
        Private ReadOnly mRows As New List(Of Block)
        Private ReadOnly mObjects As New List(Of ReportObject)
        Private mObjectsHeight As Single
        Private ReadOnly mUnitsPerInch As Single
        Private mColumnX As Single()
        Private mColumnWidth As Single()

        Friend Sub New(ByVal report As ReportClass, ByVal unitsPerInch As Single, ByVal width As Single)
            mUnitsPerInch = unitsPerInch
            mTable = report.Table()
            mFormat.Trimming = StringTrimming.EllipsisCharacter
            mTitle = report.Title
            mTitleFont = New Font(FontFamily.GenericSansSerif, Points(14), FontStyle.Bold, GraphicsUnit.World)
            mHeadFont = New Font(FontFamily.GenericSansSerif, Points(9), FontStyle.Bold, GraphicsUnit.World)
            mFont = New Font(FontFamily.GenericSansSerif, Points(9), FontStyle.Regular, GraphicsUnit.World)
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                mTitleHeight = mTitleFont.GetHeight(g) * 1.5F
                mLineHeight = mFont.GetHeight(g)
                MakeBlocks(report)
                MeasureColumns(g, width)
            End Using
        End Sub

        ''' <summary>
        ''' The column captions when each row is one line, then one block per row of the table in
        ''' the report's sort order.
        ''' </summary>
        Private Sub MakeBlocks(ByVal report As ReportClass)
            For Each o As ReportObject In report.ReportDefinition.ReportObjects
                mObjects.Add(o)
                mObjectsHeight = Math.Max(mObjectsHeight, Twips(o.Height))
            Next
            If Not report.OneLinePerField Then
                mHeads = New Block
                mHeads.Lines.Add(report.Fields.ConvertAll(Function(f) f(1)).ToArray())
                mHeads.Height = mLineHeight + Points(RowGap)
            End If
            For Each row As DataRow In mTable.Select("", String.Join(", ", report.SortFields))
                Dim b As New Block
                Dim cells As New List(Of String)
                For Each f As String() In report.Fields
                    If report.OneLinePerField Then
                        b.Lines.Add(New String() {f(1), FieldText(row(f(0)))})
                    Else
                        cells.Add(FieldText(row(f(0))))
                    End If
                Next
                If Not report.OneLinePerField Then b.Lines.Add(cells.ToArray())
                b.Height = b.Lines.Count * mLineHeight + Points(RowGap)
                If mObjects.Count > 0 Then b.Height += Points(ObjectGap) + mObjectsHeight
                For Each o As ReportObject In mObjects
                    b.Pictures.Add(Picture(row, o.Name))
                Next
                mRows.Add(b)
            Next
        End Sub

        Private Function Points(ByVal size As Single) As Single
            Return size * mUnitsPerInch / 72
        End Function

        Private Function Twips(ByVal size As Integer) As Single
            Return size * mUnitsPerInch / 1440
        End Function

        ''' <summary>
        ''' Dates show without their time, amounts with two decimals, nulls as nothing, and line
        ''' breaks as spaces.
        ''' </summary>
        Private Shared Function FieldText(ByVal value As Object) As String
            If TypeOf value Is Date Then Return CDate(value).ToShortDateString()
            If TypeOf value Is Decimal Then Return CDec(value).ToString("N2")
            Return value.ToString().Replace(vbCrLf, " ").Replace(vbLf, " ")
        End Function

        ''' <summary>
        ''' The picture held in the row's byte() column of that name, or Nothing when there is no
        ''' such column or the row has no bytes in it.
        ''' </summary>
        Private Function Picture(ByVal row As DataRow, ByVal name As String) As Image
            If Not mTable.Columns.Contains(name) Then Return Nothing
            Dim bytes As Byte() = TryCast(row(name), Byte())
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Using ms As New MemoryStream(bytes), img As Image = Image.FromStream(ms)
                Return New Bitmap(img)
            End Using
        End Function

        ''' <summary>
        ''' Each column is as wide as its widest cell, up to MaxColumn; the last one may take the
        ''' rest of the width. Cells past the width are cut with an ellipsis.
        ''' </summary>
        Private Sub MeasureColumns(ByVal g As Graphics, ByVal width As Single)
            Dim blocks As New List(Of Block)(mRows)
            If mHeads IsNot Nothing Then blocks.Add(mHeads)
            Dim count As Integer = 0
            For Each b As Block In blocks
                For Each line As String() In b.Lines
                    count = Math.Max(count, line.Length)
                Next
            Next
            ReDim mColumnX(count - 1)
            ReDim mColumnWidth(count - 1)
            For Each b As Block In blocks
                Dim font As Font = If(b Is mHeads, mHeadFont, mFont)
                For Each line As String() In b.Lines
                    For i As Integer = 0 To line.Length - 1
                        mColumnWidth(i) = Math.Max(mColumnWidth(i), g.MeasureString(line(i), font).Width)
                    Next
                Next
            Next
            Dim x As Single = 0
            For i As Integer = 0 To count - 1
                mColumnX(i) = x
                If i < count - 1 Then mColumnWidth(i) = Math.Min(mColumnWidth(i), Points(MaxColumn))
                mColumnWidth(i) = Math.Max(0, Math.Min(mColumnWidth(i), width - x))
                x += mColumnWidth(i) + Points(ColumnGap)
            Next
        End Sub

        Private ReadOnly Property HeaderHeight() As Single
            Get
                Return mTitleHeight + If(mHeads Is Nothing, 0, mHeads.Height)
            End Get
        End Property

        Friend ReadOnly Property RowCount() As Integer
            Get
                Return mRows.Count
            End Get
        End Property

        ''' <summary>
        ''' Height of the whole report on one long page, as the viewer shows it.
        ''' </summary>
        Friend ReadOnly Property Height() As Single
            Get
                Dim h As Single = HeaderHeight
                For Each b As Block In mRows
                    h += b.Height
                Next
                Return h
            End Get
        End Property

        ''' <summary>
        ''' Splits the rows into pages of the given height, each page starting with the title and
        ''' captions; returns the index of each page's first row. A row block never breaks across
        ''' pages, and there is always at least one page.
        ''' </summary>
        Friend Function Paginate(ByVal pageHeight As Single) As List(Of Integer)
            Dim starts As New List(Of Integer)
            starts.Add(0)
            Dim y As Single = HeaderHeight
            For i As Integer = 0 To mRows.Count - 1
                If y + mRows(i).Height > pageHeight AndAlso i > starts(starts.Count - 1) Then
                    starts.Add(i)
                    y = HeaderHeight
                End If
                y += mRows(i).Height
            Next
            Return starts
        End Function

        Friend Sub DrawPage(ByVal g As Graphics, ByVal starts As List(Of Integer), ByVal page As Integer, ByVal x As Single, ByVal y As Single)
            Dim last As Integer = If(page + 1 < starts.Count, starts(page + 1), mRows.Count) - 1
            Draw(g, x, y, starts(page), last)
        End Sub

        ''' <summary>
        ''' Draws the title, the captions and the rows first to last with the top left corner at
        ''' x, y.
        ''' </summary>
        Friend Sub Draw(ByVal g As Graphics, ByVal x As Single, ByVal y As Single, ByVal first As Integer, ByVal last As Integer)
            g.DrawString(mTitle, mTitleFont, Brushes.Black, x, y)
            y += mTitleHeight
            If mHeads IsNot Nothing Then
                DrawLines(g, mHeads, mHeadFont, x, y)
                y += mHeads.Height
            End If
            For i As Integer = first To last
                Dim b As Block = mRows(i)
                DrawLines(g, b, mFont, x, y)
                Dim top As Single = y + b.Lines.Count * mLineHeight + Points(RowGap + ObjectGap)
                For j As Integer = 0 To mObjects.Count - 1
                    Dim o As ReportObject = mObjects(j)
                    Dim box As New RectangleF(x + Twips(o.Left), top, Twips(o.Width), Twips(o.Height))
                    If b.Pictures(j) IsNot Nothing Then
                        g.DrawImage(b.Pictures(j), box)
                    ElseIf Not mTable.Columns.Contains(o.Name) Then
                        g.DrawRectangle(Pens.Gray, box.X, box.Y, box.Width, box.Height)
                    End If
                Next
                y += b.Height
            Next
        End Sub

        Private Sub DrawLines(ByVal g As Graphics, ByVal b As Block, ByVal font As Font, ByVal x As Single, ByVal y As Single)
            For Each line As String() In b.Lines
                For i As Integer = 0 To line.Length - 1
                    If mColumnWidth(i) > 0 Then
                        g.DrawString(line(i), font, Brushes.Black, New RectangleF(x + mColumnX(i), y, mColumnWidth(i), mLineHeight), mFormat)
                    End If
                Next
                y += mLineHeight
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each b As Block In mRows
                For Each p As Image In b.Pictures
                    If p IsNot Nothing Then p.Dispose()
                Next
            Next
            mTitleFont.Dispose()
            mHeadFont.Dispose()
            mFont.Dispose()
            mFormat.Dispose()
        End Sub
    End Class

End Namespace

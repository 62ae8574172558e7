' Stand-in for Crystal Reports, which can't be had here. A report lists the rows of one table of
' its data set as lines of text, in its own sort order, with the pictures of its report objects;
' CrystalReportViewer shows it and PrintToPrinter prints it with a PrintDocument. What a report
' shows is set by its subclass; this file only gives the mechanism.
Namespace CrystalReports.Engine

    ''' <summary>
    ''' Base of a report. The subclass's constructor names the table (TableName), the fields to show
    ''' (AddField), the sort order (SortFields), the layout (OneLinePerField) and the report objects
    ''' (AddReportObject). SetDataSource then binds a data set that holds that table.
    ''' </summary>
    Public MustInherit Class ReportClass
        Implements IDisposable

        ''' <summary>
        ''' The table of the data set whose rows the report lists, one block of lines per row.
        ''' </summary>
        Protected Friend TableName As String = ""
        ''' <summary>
        ''' Printed above the rows on every page.
        ''' </summary>
        Protected Friend Title As String = ""
        ''' <summary>
        ''' Columns the rows are sorted by, first key first, each as a DataView sort term (e.g.
        ''' "Description" or "PurchDt DESC").
        ''' </summary>
        Protected Friend SortFields As String() = New String() {}
        ''' <summary>
        ''' False: each row is one line with its fields in columns under captions. True: each field
        ''' of a row is a line of its own, caption then value.
        ''' </summary>
        Protected Friend OneLinePerField As Boolean
        ''' <summary>
        ''' Column name and caption of each field shown, in the order shown.
        ''' </summary>
        Friend ReadOnly Fields As New List(Of String())

        Private ReadOnly mDefinition As New ReportDefinition
        Private ReadOnly mPrintOptions As New Global.CrystalDecisions.Shared.PrintOptions
        Private mData As DataSet

        Protected Sub AddField(ByVal columnName As String, ByVal caption As String)
            Fields.Add(New String() {columnName, caption})
        End Sub

        ''' <summary>
        ''' Adds an object placed below a row's lines, in twips from the row's left edge. An object
        ''' named like a byte() column of the table shows that column's picture (nothing when the
        ''' row has none); any other object is drawn as a box.
        ''' </summary>
        Protected Sub AddReportObject(ByVal name As String, ByVal left As Integer, ByVal width As Integer, ByVal height As Integer)
            mDefinition.ReportObjects.Add(New ReportObject(name, left, width, height))
        End Sub

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return mDefinition
            End Get
        End Property

        Public ReadOnly Property PrintOptions() As Global.CrystalDecisions.Shared.PrintOptions
            Get
                Return mPrintOptions
            End Get
        End Property

        ''' <summary>
        ''' Binds the data set. Its rows are read when the report is shown or printed, so later
        ''' changes to the table still show.
        ''' </summary>
        Public Sub SetDataSource(ByVal dataSet As DataSet)
            If dataSet.Tables(TableName) Is Nothing Then
                Throw New ArgumentException("The data set has no table named " & TableName & ".")
            End If
            mData = dataSet
        End Sub

        Friend Function Table() As DataTable
            If mData Is Nothing Then
                Throw New InvalidOperationException("The report has no data source: call SetDataSource first.")
            End If
            Return mData.Tables(TableName)
        End Function

        ''' <summary>
        ''' Prints the report on the printer named in PrintOptions (the default printer when empty).
        ''' Pages startPageN to endPageN are printed, counted from 1; 0 leaves that end open, and
        ''' nothing is printed when no page is in the range.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Using doc As New PrintDocument
                If mPrintOptions.PrinterName <> "" Then doc.PrinterSettings.PrinterName = mPrintOptions.PrinterName
                doc.PrinterSettings.Copies = CShort(nCopies)
                doc.PrinterSettings.Collate = collated
                doc.DocumentName = Title
                ' Laid out in points, in which Mono's printer Graphics also places text right (it
                ' ignores other page units for text); page sizes are in hundredths of an inch.
                Dim paper As PageSettings = doc.DefaultPageSettings
                Dim size As New Size(paper.PaperSize.Width, paper.PaperSize.Height)
                If paper.Landscape Then size = New Size(size.Height, size.Width)
                Dim width As Single = (size.Width - paper.Margins.Left - paper.Margins.Right) * 0.72F
                Dim height As Single = (size.Height - paper.Margins.Top - paper.Margins.Bottom) * 0.72F
                Using layout As New ReportLayout(Me, 72, width)
                    Dim starts As List(Of Integer) = layout.Paginate(height)
                    Dim page As Integer = Math.Max(startPageN, 1)
                    Dim lastPage As Integer = starts.Count
                    If endPageN > 0 Then lastPage = Math.Min(endPageN, lastPage)
                    If page > lastPage Then Return
                    AddHandler doc.PrintPage,
                        Sub(sender As Object, e As PrintPageEventArgs)
                            e.Graphics.PageUnit = GraphicsUnit.Point
                            layout.DrawPage(e.Graphics, starts, page - 1, e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F)
                            page += 1
                            e.HasMorePages = page <= lastPage
                        End Sub
                    doc.Print()
                End Using
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mData = Nothing
        End Sub
    End Class

    Public Class ReportDefinition
        Private ReadOnly mObjects As New ReportObjects

        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Return mObjects
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A report's objects, found by name.
    ''' </summary>
    Public Class ReportObjects
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, ReportObject)

        Protected Overrides Function GetKeyForItem(ByVal item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    ''' <summary>
    ''' A box or picture below each row's lines. Sizes and places are in twips (1440 to the inch);
    ''' they may be changed until the report is shown or printed.
    ''' </summary>
    Public Class ReportObject
        Private ReadOnly mName As String

        Public Property Left As Integer
        Public Property Width As Integer
        Public Property Height As Integer

        Friend Sub New(ByVal name As String, ByVal left As Integer, ByVal width As Integer, ByVal height As Integer)
            mName = name
            Me.Left = left
            Me.Width = width
            Me.Height = height
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property
    End Class

End Namespace

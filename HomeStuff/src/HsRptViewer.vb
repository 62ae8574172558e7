''' <summary>
''' Shows a report in CRViewer. frmMain sets CRViewer.ReportSource, then shows this form modally;
''' the report is drawn when the viewer first paints.
''' </summary>
Public Class HsRptViewer
    Inherits System.Windows.Forms.Form

End Class

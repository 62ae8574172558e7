''' <summary>
''' The receipt sheet of the selected item (selInvItem row 0): its purchase fields, then the receipt
''' image. frmMain fits the tempPicture object into the square SizingBox before binding the data;
''' both start as the same 5-inch square (sizes in twips, 1440 to the inch), leaving room for a
''' tall receipt.
''' </summary>
Public Class HsItemReceipt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        Title = "HomeStuff Item Receipt"
        TableName = "selInvItem"
        OneLinePerField = True
        AddField("Description", "Description")
        AddField("Model", "Model")
        AddField("SerialNumber", "Serial Number")
        AddField("PurchDt", "Purchased")
        AddField("PurchPrice", "Price")
        AddField("WarrantyDt", "Warranty Until")
        AddField("WrtyNotes", "Warranty Notes")
        AddReportObject("SizingBox", 0, 7200, 7200)
        AddReportObject("tempPicture", 0, 7200, 7200)
    End Sub
End Class

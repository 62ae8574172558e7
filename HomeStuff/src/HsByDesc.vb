''' <summary>
''' The item list sorted by description: one line for each Reports1 row.
''' </summary>
Public Class HsByDesc
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        Title = "HomeStuff Items by Description"
        TableName = "Reports1"
        SortFields = New String() {"Description"}
        AddField("Description", "Description")
        AddField("typeName", "Item Type")
        AddField("locName", "Location")
        AddField("RoomName", "Room")
        AddField("PurchDt", "Purchased")
        AddField("PurchPrice", "Price")
        AddField("RepValue", "Repl. Value")
    End Sub
End Class

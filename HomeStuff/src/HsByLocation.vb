''' <summary>
''' The item list sorted by location, then room, then description.
''' </summary>
Public Class HsByLocation
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        Title = "HomeStuff Items by Location"
        TableName = "Reports1"
        SortFields = New String() {"locName", "RoomName", "Description"}
        AddField("locName", "Location")
        AddField("RoomName", "Room")
        AddField("Description", "Description")
        AddField("typeName", "Item Type")
        AddField("PurchPrice", "Price")
        AddField("RepValue", "Repl. Value")
    End Sub
End Class

Option Strict Off

Namespace Datadictionary

    ''' <summary>
    ''' Positions of the columns in the DSinvItem tables, for code that reads a row by index.
    ''' </summary>
    Public Class Constants

        Public Enum dcInvMFG
            invMfgID = 0
        End Enum

        Public Enum dcInvLocs
            invLocsID = 0
        End Enum

        Public Enum dcinvRooms
            invRoomsID = 0
        End Enum

        Public Enum dcINVTypes
            invTypesID = 0
        End Enum

        Public Enum dcinvPOS
            invPOSid = 0
        End Enum

        Public Enum dcinvITEM
            invItemID = 0
        End Enum

    End Class

End Namespace

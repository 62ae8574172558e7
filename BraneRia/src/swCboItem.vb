Option Explicit On
Option Strict On

''' <summary>
''' Immutable pair of a text to show and a key to store; AutoTypeCombo binds its DisplayMember and
''' ValueMember to the Display and Value properties by name, so renaming them breaks that binding.
''' </summary>
Public Class swCboItem


    Private mDisplay As String
    Private mValue As String

    ''' <summary>
    ''' Both strings are kept as given, with no check, so either may be Nothing.
    ''' </summary>
    Public Sub New(ByVal sDisplay As String, ByVal sValue As String)

        mDisplay = sDisplay
        mValue = sValue

    End Sub

    '=====================================================================
    Public ReadOnly Property Display() As String
        ' Returns the Display value
        '—————————————————————————————————————————
        Get
            Return mDisplay
        End Get
    End Property

    '=====================================================================
    Public ReadOnly Property Value() As String
        ' Returns the Value value
        '—————————————————————————————————————————
        Get
            Return mValue
        End Get
    End Property


End Class

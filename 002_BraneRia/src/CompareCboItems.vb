Option Explicit On 
Option Strict On

Imports Microsoft.VisualBasic
Imports System.Collections

''' <summary>
''' Orders swCboItem objects by their Display text for ArrayList.Sort, which AutoTypeCombo uses to
''' keep its bound list sorted.
''' </summary>
Friend Class CompareCboItems
    Implements IComparer

    Function Compare(ByVal Display1 As Object, _
                     ByVal Display2 As Object) As Integer _
                    Implements IComparer.Compare

        Const Ascending As Integer = 1
        Const Descending As Integer = -1
        ' If either argument is NULL then do something….
        If Display1 Is Nothing And Display2 Is Nothing Then
            Compare = 0
            Exit Function
        ElseIf Display1 Is Nothing Then
            Compare = Ascending
            Exit Function
        ElseIf Display2 Is Nothing Then
            Compare = Descending
            Exit Function
        End If

        ' Compare the two items 'Use Advanced Custom Comparison (you may
        'like to use overload if you are using .NET 2005).

        Dim objDisplay1 As swCboItem = CType(Display1, swCboItem)
        ' Any object that is not a swCboItem makes CType throw InvalidCastException, so a list
        ' given to Sort must hold only swCboItem objects.
        Dim objDisplay2 As swCboItem = CType(Display2, swCboItem)
        ' CompareMethod.Text ignores case, so "apple" and "Apple" compare as 0 and their order
        ' after sorting is not fixed.
        Compare = StrComp(objDisplay1.Display, objDisplay2.Display, _
                                   CompareMethod.Text)

    End Function

End Class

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

    Function Compare(ByVal Item1 As Object, _
                     ByVal Item2 As Object) As Integer _
                    Implements IComparer.Compare

        Const Ascending As Integer = 1
        Const Descending As Integer = -1
        ' If either argument is NULL then do something….
        If Item1 Is Nothing And Item2 Is Nothing Then
            Compare = 0
            Exit Function
        ElseIf Item1 Is Nothing Then
            Compare = Ascending
            Exit Function
        ElseIf Item2 Is Nothing Then
            Compare = Descending
            Exit Function
        End If

        ' Compare the two items 'Use Advanced Custom Comparison (you may
        'like to use overload if you are using .NET 2005).

        Dim objItem1 As swCboItem = CType(Item1, swCboItem)
        ' Any object that is not a swCboItem makes CType throw InvalidCastException, so a list
        ' given to Sort must hold only swCboItem objects.
        Dim objItem2 As swCboItem = CType(Item2, swCboItem)
        ' CompareMethod.Text ignores case, so "apple" and "Apple" compare as 0 and their order
        ' after sorting is not fixed.
        Compare = StrComp(objItem1.Display, objItem2.Display, _
                                   CompareMethod.Text)

    End Function

End Class

''' <summary>
''' Derives a key string of a chosen length from a text and a number with VB's seeded Rnd, so the
''' same inputs give the same key.
''' </summary>
Public Class DepGen
    Public Password As String

    ''' <summary>
    ''' TextValue must not be empty, or the first loop never ends. The text is repeated until it
    ''' reaches KeyLength and encoded. A character is then trimmed from the front or back in turn,
    ''' starting with the front, and the result re-encoded until the length is exact; e.g. "abc"
    ''' with length 7 gives 9, then 8, then 7 characters.
    ''' </summary>
    Public Function StandardKey(ByVal TextValue As String, _
                                ByVal RmzNumber As Integer, _
                                ByVal KeyLength As Integer) As String
        Dim KeyString As String = Nothing
        Dim FirstPass As String = Nothing
        Dim Order As Boolean = False

        'Create the first String
        Do
            KeyString += TextValue
        Loop While KeyString.Length < KeyLength

        FirstPass = Encode(KeyString, RmzNumber)

        Do Until FirstPass.Length = KeyLength
            If Order = True Then
                FirstPass = FirstPass.Substring(0, _
                                    FirstPass.Length - 1)
            Else
                FirstPass = FirstPass.Substring(1, _
                                    FirstPass.Length - 1)
            End If
            Order = Not Order
            FirstPass = Encode(FirstPass, RmzNumber)
        Loop
        Return FirstPass
    End Function

    Private Function Encode(ByVal TextValue As String, ByVal rmz As Integer) As String
        Dim Sequence As Short
        Dim SValue As Short
        Dim newValue As Short
        Dim LValue As Integer
        Dim NewString As String = Nothing
        ' Rnd(-1) followed by Randomize restarts the same random sequence for the same seed (rmz
        ' Xor length), which makes the output repeatable.
        Rnd(-1)
        Randomize(rmz Xor TextValue.Length)
        For LValue = 1 To TextValue.Length
            Do
                ' A value from 0 to 511 is added to the character code, modulo 256, and drawn
                ' again until CheckCharacter accepts it; e.g. "a" (97) + 200 = 297, which gives 41
                ' and is refused.
                Sequence = CShort(Int(Rnd() * 512))
                SValue = CShort(Asc(Mid(TextValue, LValue, 1)))
                newValue = CShort((Sequence + SValue) Mod 256)
            Loop Until CheckCharacter(newValue)
            NewString += Chr(newValue)
        Next

        Return NewString

    End Function
    ''' <summary>
    ''' Accepts only codes 48 to 57 and 65 to 90, digits and capital letters; every other code
    ''' returns False, so keys hold only those characters.
    ''' </summary>
    Private Function CheckCharacter(ByRef newChar As Short) As Boolean
        Dim rValue As Boolean = False

        Select Case newChar
            Case 65 To 90
                rValue = True
            Case 97 To 122
                rValue = False
            Case 48 To 57
                rValue = True
            Case 33 To 47, 58 To 64
                rValue = False
            Case 128 To 255
                rValue = False
        End Select

        Return rValue

    End Function
End Class

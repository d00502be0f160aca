''' <summary>
''' Conversions of whole numbers between number systems of radix 2 to 36 (digits 0-9, then A-Z).
''' </summary>
Public Class Fenvira_Maths

    ''' <summary>
    ''' Gets the value of a number written in a number system.
    ''' </summary>
    ''' <param name="Number">The number: digits 0-9 then letters A-Z in either case, with a leading minus sign when negative</param>
    ''' <param name="Radix">The radix of the number system, 2 to 36</param>
    ''' <returns>The value of the number; throws on a radix outside 2 to 36, on a character that is not a digit of the radix, and on overflow</returns>
    Public Function Fenvira_NumericSystems_Any2Dec(ByVal Number As String, ByVal Radix As Integer) As Long

        If Radix < 2 OrElse Radix > 36 Then Throw New ArgumentOutOfRangeException("Radix")

        Dim Negative As Boolean = Number.StartsWith("-")
        If Negative Then Number = Number.Substring(1)
        If Number.Length = 0 Then Throw New FormatException()

        'building the value below zero, so that the smallest Long fits too
        Dim Result As Long = 0
        For Each Character As Char In Number.ToUpperInvariant()
            Dim Digit As Integer = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ".IndexOf(Character)
            If Digit < 0 OrElse Digit >= Radix Then Throw New FormatException()
            Result = Result * Radix - Digit
        Next

        If Negative Then Return Result
        Return -Result

    End Function

    ''' <summary>
    ''' Writes a value in a number system.
    ''' </summary>
    ''' <param name="Value">The value</param>
    ''' <param name="Radix">The radix of the number system, 2 to 36</param>
    ''' <returns>The value in upper-case digits of the radix, with a leading minus sign when negative</returns>
    Public Function Fenvira_NumericSystems_Dec2Any(ByVal Value As Long, ByVal Radix As Short) As String

        Dim Result As String = ""
        Dim Rest As Long = Value
        Do
            Result = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ".Chars(CInt(Math.Abs(Rest Mod Radix))) & Result
            Rest = Rest \ Radix
        Loop While Rest <> 0

        If Value < 0 Then Result = "-" & Result
        Return Result

    End Function

End Class

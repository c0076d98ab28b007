' Generates random alphanumeric passwords with the cryptographic random number generator, taking
' each character from a table of 62 character codes. The table holds the digits, then the
' lowercase letters, then the uppercase letters. Any exception is passed to WriteToErrorLog under
' the module name, and the caller receives an empty string instead.
Imports System.Security.Cryptography
Imports System.Text

Module modPasswordGenerator
    Private msModuleName As String = "modPasswordGenerator"

    ''' <summary>
    ''' Builds the password from 0-9, a-z and A-Z. The loop runs 0 To iLength inclusive, so the
    ''' default of 9 gives 10 characters. Returns "" on failure.
    ''' </summary>
    Public Function GeneratePassword(Optional ByVal iLength As Integer = 9) As String
        Dim sReturn As String = ""

        Try
            ' The order of the three loops fixes the indexes: 0-9 are the digits, 10-35 are a-z,
            ' and 36-61 are A-Z, which gives 62 entries.
            Dim allowableChars As List(Of Integer) = New List(Of Integer)
            For char_no As Integer = Asc("0") To Asc("9")
                allowableChars.Add(char_no)
            Next char_no
            For char_no As Integer = Asc("a") To Asc("z")
                allowableChars.Add(char_no)
            Next char_no
            For char_no As Integer = Asc("A") To Asc("Z")
                allowableChars.Add(char_no)
            Next char_no

            Dim random As RandomNumberGenerator = RandomNumberGenerator.Create()
            Dim password As StringBuilder = New StringBuilder()
            Dim selectedNumber As Int32
            ' Declared with an upper bound of 3, so it holds four bytes, which is exactly what one
            ' UInt32 needs for each character drawn.
            Dim randomBytes(3) As Byte

            ' If iLength is negative the loop body never runs and an empty string is returned.
            For i As Integer = 0 To iLength
                random.GetBytes(randomBytes)
                ' The unsigned value is reduced modulo 62 to pick an index. For example, a raw
                ' value of 75 gives 75 Mod 62 = 13, and index 13 is "d".
                selectedNumber = CInt(BitConverter.ToUInt32(randomBytes, 0) Mod CUInt(allowableChars.Count))
                password.Append(Chr(allowableChars(selectedNumber)))
            Next i
            sReturn = password.ToString
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GeneratePassword", ex.Message, Erl, "", False)
        End Try

        Return sReturn
    End Function
    Private RNG As Random = New Random
    Private Numerals As String = "0123456789"
    Private Upper As String = "ABCDEFGHIJKLMNPQRSTUVWXYZYZ"
    Private Lower As String = "abcdefghijkmnopqrstuvwxyzyz"

    ''' <summary>
    ''' The values 1, 2 and 4 are separate bits, so they can be combined with Or, and All = 7 is all
    ''' three set.
    ''' </summary>
    Public Enum PasswordParts As Integer
        Upper = 1
        Lower = 2
        Numerals = 4
        All = 7
    End Enum
End Module

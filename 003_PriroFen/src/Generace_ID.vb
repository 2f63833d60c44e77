Imports System.Globalization

''' <summary>
''' Builds prescription item codes from a Base-32 form of the month and random bytes, followed by a
''' check character.
''' </summary>
Public Class Generace_ID
    
    ''' <summary>
    ''' A character's position in this string is its 5-bit value, 0 to 31. The check character in
    ''' Generace_ID_LP_Zdroj also indexes into it.
    ''' </summary>
    Private Const cBase32Alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ234567"
    Private Const cBase32Pad As String = "="
    ''' <summary>
    ''' One generator is shared by all calls, so codes made in quick succession don't come from
    ''' generators seeded with the same clock value.
    ''' </summary>
    Private Shared rng As Random = New System.Random

    '   Base-32 kodování dat - page 16: https://tools.ietf.org/html/rfc4648
    '   ================================
    '   It is important to realize that the encoding process described above 
    '   takes a certain number of bits from the binary data and maps them to 
    '   characters from our 32-character alphabet. Five bits can hold any value
    '   from 0 to 31, which covers the array indices in our alphabet.
    '   We loop through whole binary data one Byte at a time (this simplify our
    '   processing too). For every additional 1 Byte added to the queue, we 
    '   also create one extracted 5-bit shifted value for our Base-32 result.

    ''' <summary>
    ''' Convert Byte array into Base-32 string.
    ''' </summary>
    ''' <param name="Data">Binary data to convert into string.</param>
    ''' <param name="IncludePadding">Add padding characters '=' at end of result.</param>
    ''' <returns>Converted string.</returns>
    Private Shared Function ToBase32String(Data As Byte(), Optional IncludePadding As Boolean = True) As String

        Dim result As String = ""                 ' Resulting string representation of encoded data
        Dim queue As New List(Of Int64)()         ' Our queueing mechanism
        Dim index As Integer = 0                  ' Index of location in Data (byte array)

        ' Fill queue using prior five Bytes then extract each 5-bit value
        While index < Data.Length
            ' Up to five bytes (40 bits) fit in the low part of an Int64, so the shifts below
            ' never overflow it.
            Dim Item As Int64 = CLng(0)          ' This is used as an 8-byte bit mask
            Dim count As Integer = 0             ' Keeps track of how many Bytes we've queued

            ' 5-bit boundary requires us to grab 5 Bytes before we queue and pop
            While ((index < Data.Length) And (count < 5))
                Item = Item << 8                 ' This allow us to add in the next byte
                Item = Item + Data(index)        ' Load in the next byte of data
                index = index + 1
                count = count + 1
            End While

            ' When we hit a zero-filled Byte, fill the remainder of our 5-bit
            ' boundary with zero and enqueue it so that we pop off the extra values
            Item = Item << (8 * (5 - count))
            ' Each entry is one group left-aligned in 40 bits. A lone byte of value 1 is stored as
            ' 1 << 32 and still yields eight characters.
            queue.Add(Item)
        End While
        ' Extract out all 5-bit units from our byte stream buffer
        For Each Item As Int64 In queue
            ' Grab eight 5-bit values, starting from the left (高) - = 8*5 = 40
            For bit As Integer = 0 To 7
                ' The right-hand part of equation below selects 5 bits, starting from the right.
                result &= CStr(cBase32Alphabet(CInt((Item >> ((7 - bit) * 5)) And CInt(31))))
            Next
        Next
        Dim paddingPos As Integer
        ' Characters that the bytes of the last, partial 5-byte group fill.
        Dim bitsFill As Integer = Math.Ceiling((Data.Length Mod 5) * 8 / 5)
        paddingPos = result.Length - (8 - bitsFill)

        ' With empty input the queue and result are empty and paddingPos is negative, so nothing
        ' is cut. Padding then adds eight '=' characters.
        If paddingPos > 0 Then
            result = result.Substring(0, paddingPos)
        End If

        If IncludePadding Then result += New String(cBase32Pad, 8 - bitsFill)
        Return result
    End Function

    ''' <summary>
    ''' Convert Base-32 string into byte array 
    ''' </summary>
    ''' <param name="Data">string representation of encoded data</param>
    ''' <returns></returns>
    Private Shared Function FromBase32String(Data As String) As Byte()

        Dim outputBuffer As List(Of Byte) = New System.Collections.Generic.List(Of Byte)()
        Dim units As List(Of Long) = New System.Collections.Generic.List(Of Long)()

        Data = Data.TrimEnd(cBase32Pad)   ' Strip padding. It's unnecessary work for us.
        Dim index As Integer = 0          ' Index of location in Data (byte array)

        While index < Data.Length
            Dim Unit As Int64 = CLng(0)   ' This is 8 bytes as a single unit
            Dim count As Integer = 0

            ' Work in units of 5-bits, one byte isn't going to cut it
            While ((index < Data.Length) And (count < 8))
                ' Byte by byte, OR in the 5-bit value.
                ' The left-hand part of equation below slides 5 bits left at a time.
                Unit = Unit << 5
                ' Data must hold only alphabet characters. IndexOf returns -1 for any other
                ' character, including lowercase, and Or with -1 sets every bit of Unit.
                Unit = Unit Or cBase32Alphabet.IndexOf(Data.Chars(index))

                index = index + 1
                count = count + 1
            End While

            ' It would be awkward to loop through and OR in zeros to the right,
            ' so this statement accounts for any zero-fill in one shot
            ' Should be (40 - (count * 5)) which equals (8 - count) * 5
            Unit = Unit << (5 * (8 - count))
            units.Add(Unit)
        End While
        For Each Item As Int64 In units
            For i As Integer = 0 To 4
                ' Each unit gives five bytes, most significant first, so even a two-character
                ' input yields five bytes here.
                outputBuffer.Add(CByte((Item >> ((4 - i) * 8)) And 255))
            Next
        Next
        ' This evaluates to 5 - 3 = 2 for every input, so the last two bytes are always dropped.
        ' With empty Data, Count is 0 and RemoveRange throws.
        Dim stripBytes As Integer = 5 - Math.Ceiling(Math.Ceiling(4.8) / 2)
        outputBuffer.RemoveRange(outputBuffer.Count - stripBytes, stripBytes)

        Return outputBuffer.ToArray()
    End Function

    ''' <summary>
    ''' Returns "P", two characters from the month byte, the encoded random bytes and one check
    ''' character. Any exception yields "-1" instead.
    ''' </summary>
    Public Shared Function Generace_ID_LP_Zdroj() As String
        Try
            Dim myDT As DateTime = Today              'Today is defined as a Function in Microsoft.VisualBasic.DateAndTime
            Dim myCal As New GregorianCalendar()
            Dim month, year As Integer

            month = myCal.GetMonth(myDT)              '   bitsy 0 - 3
            year = myCal.GetYear(myDT) - 2016         '   bitsy 4 - 11
            ' The byte holds the year offset times 12 plus the month, e.g. offset 3 in month 5
            ' gives 41. Under default integer checks a value above 255 throws, ending in the Catch
            ' below.
            Dim bys2 As Byte() = New Byte(0) {(year * 12) + month}
            Dim bys6 As Byte() = New Byte(4) {}
            rng.NextBytes(bys6)
            Dim A_ As Char = "P"c
            Dim Out As String = A_ & ToBase32String(bys2, False).Substring(0, 2) & ToBase32String(bys6, False)

            Dim b As Char
            Dim Sum_In As Integer
            Sum_In = 0
            ' The check value is the sum of the alphabet indices of every character so far, taken
            ' mod 32 below. "P" alone contributes 15.
            For Each b In Out.ToCharArray
                Sum_In = Sum_In + cBase32Alphabet.IndexOf(b)
            Next

            ' For example, a sum of 47 selects index 15, which is "P".
            Out = Out & CStr(cBase32Alphabet(Sum_In Mod 32))
            Out = Out.Replace("Y", "8").Replace("Z", "9")
            Out = Out.Replace("8", "Y").Replace("9", "Z")

            'test z nové testovací aplikace ...
            A_ = Out(0)
            Dim it2() As Byte = FromBase32String(Out.Substring(1, 2))
            Dim it6() As Byte = FromBase32String(Out.Substring(3, 8))
            Dim c As Char
            Sum_In = 0
            For Each c In Out.Substring(0, 11).ToCharArray
                Sum_In = Sum_In + cBase32Alphabet.IndexOf(c)
            Next

            Generace_ID_LP_Zdroj = Out
        Catch ex As Exception
            If gHlaAll Then MsgBox(ex.Message)
            ' Callers must test for "-1". It can't collide with an encoded result, since '-' and
            ' '1' are not in the alphabet.
            Generace_ID_LP_Zdroj = CStr(-1)
        End Try
    End Function

    ''' <summary>
    ''' Debug.Print is only compiled into Debug builds, so this writes nothing in a Release build.
    ''' </summary>
    Public Shared Sub DisplayValues(ByVal myCal As System.Globalization.Calendar, ByVal myDT As DateTime)
        Debug.Print("   Era:        {0}", myCal.GetEra(myDT))
        Debug.Print("   Month:      {0}", myCal.GetMonth(myDT))
        Debug.Print("   Year:       {0}", myCal.GetYear(myDT))
        Debug.Print("   DayOfYear:  {0}", myCal.GetDayOfYear(myDT))
        Debug.Print("   DayOfMonth: {0}", myCal.GetDayOfMonth(myDT))
        Debug.Print("   DayOfWeek:  {0}", myCal.GetDayOfWeek(myDT))
    End Sub

End Class

' Wraps file, directory, conversion and date helpers so that failures come back as plain values
' (False, 0 or empty text) instead of exceptions. Date checking follows one path: MyStr trims the
' text, Dve_Tecky requires exactly two dots, a fixed set of d.m.yyyy layouts is accepted,
' Doplneni_Nul_Datumu pads them to dd.mm.yyyy, and day, month and year are then read from fixed
' positions. eDat turns checked text into a Date, and NumNull_DoTbl and DateNull_DoTbl build SQL
' literal text that is either a single-quoted value or NULL. The only outside state read is
' gHlaAll, which decides whether caught error messages are shown.
Imports System.IO

Module Mod2_Fce
    ''' <summary>
    ''' Any exception is reported as False, the same as a missing file.
    ''' </summary>
    Public Function File_Exists(ByVal InCelaCesta As String) As Boolean
        Try
            Return File.Exists(InCelaCesta)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Overwriting is on by default, so a missing source, a locked target, or an existing target
    ''' with InOverWrite False all end as False.
    ''' </summary>
    Public Function File_Copy(ByVal InCestaOdkud As String, ByVal InCestaKam As String, Optional ByVal InOverWrite As Boolean = True) As Boolean
        Try
            File.Copy(InCestaOdkud, InCestaKam, InOverWrite)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function File_Delete(ByVal InCelaCesta As String) As Boolean
        Try
            File.Delete(InCelaCesta)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes each file in InCesta matching a pattern such as "*.tmp"; the first failure returns
    ''' False, and files deleted before it stay deleted.
    ''' </summary>
    Public Function File_Delete_Ext(ByVal InCesta As String, ByVal InMask As String) As Boolean
        Try
            Dim FileToDelete As String
            For Each FileToDelete In Directory.GetFiles(InCesta, InMask)
                File.Delete(FileToDelete)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Directory_Exists(ByVal InCelaCesta As String) As Boolean
        Try
            Return Directory.Exists(InCelaCesta)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' CreateDirectory also builds missing parent folders and succeeds when the folder already
    ''' exists, so True does not mean the folder is new.
    ''' </summary>
    Public Function Directory_Create(ByVal InCelaCesta As String) As Boolean
        Try
            Directory.CreateDirectory(InCelaCesta)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A Nothing value fails at ToString and is returned as ""; otherwise the text is trimmed by
    ''' default and each apostrophe becomes a space, e.g. " O'Neil " gives "O Neil", so the result
    ''' never holds the single quote that the *_DoTbl helpers use as a delimiter.
    ''' </summary>
    Public Function MyStr(ByVal InVar As Object, Optional ByVal MazatMezeryPredZad As Boolean = True) As String
        Dim BezMezer As String
        Dim Pom_Str_ As String
        Try
            BezMezer = InVar.ToString()
            If String.IsNullOrEmpty(BezMezer) Then
                BezMezer = ""
            Else
                If MazatMezeryPredZad Then BezMezer = BezMezer.Trim()
            End If
            If BezMezer.Contains("'") Then
                Pom_Str_ = BezMezer.Replace("'"c, " "c)
            Else
                Pom_Str_ = BezMezer
            End If
        Catch ex As Exception
            Pom_Str_ = ""
        End Try
        Return Pom_Str_
    End Function
    ''' <summary>
    ''' Because MyStr trims, text made only of spaces gives False, as do Nothing and DBNull-like
    ''' empty values.
    ''' </summary>
    Public Function Je_Text(ByVal InS As Object) As Boolean
        Dim Test_Str_ As String
        Dim Ret_Val As Boolean = False
        Try
            Test_Str_ = MyStr(InS)
            If Not String.IsNullOrEmpty(Test_Str_) Then
                If Test_Str_.Length <> 0 Then Ret_Val = True
            End If
        Catch ex As Exception
            Ret_Val = False
        End Try
        Return Ret_Val
    End Function
    ''' <summary>
    ''' DBNull and any value CInt cannot convert both give 0, so a 0 result does not show whether
    ''' conversion succeeded.
    ''' </summary>
    Public Function MyCInt(ByVal InVar As Object) As Integer
        Try
            If IsDBNull(InVar) Then
                Return 0
            Else
                ' CInt limits the result to the Integer range; larger values throw and are returned
                ' as 0, and fractions round to the nearest even number, so 2.5 gives 2.
                Return CInt(InVar)
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' The CLng result is returned as Integer, so a Long outside the Integer range ends in the
    ''' catch and gives 0, as DBNull does.
    ''' </summary>
    Public Function MyCLng(ByVal InVar As Object) As Integer
        Try
            If IsDBNull(InVar) Then
                Return 0
            Else
                Return CLng(InVar)
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Both bounds are inclusive; when InMin is greater than InMax the result is always False.
    ''' </summary>
    Public Function Je_v_Intervalu(ByVal InTestNumber As Long, ByVal InMin As Long, ByVal InMax As Long) As Boolean
        If InTestNumber >= InMin And InTestNumber <= InMax Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Position is 1-based, so Znak1("12.05.2020", 3) gives "."; a position outside the string
    ''' returns vbNullChar, and a Nothing string throws at Length and also leaves vbNullChar.
    ''' </summary>
    Public Function Znak1(ByVal InSearchStr As String, ByVal InPoz As Short) As Char
        Dim AdvPoz As Integer = InPoz - 1
        Znak1 = vbNullChar
        Try
            If Je_v_Intervalu(AdvPoz, 0, InSearchStr.Length - 1) Then
                Znak1 = InSearchStr(AdvPoz)
            End If
        Catch ex As Exception
            If gHlaAll Then MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' The year is taken only after Platne_Datum accepts the text; DateTime.Parse then reads it
    ''' with the current culture, and any parse error is caught and gives False.
    ''' </summary>
    Public Function Je_PrestupnyRok(ByVal InDatum As String) As Boolean
        Dim Ret_Val As Boolean = False
        Dim TestDatum As DateTime
        Dim Rok As Integer
        Try
            If Platne_Datum(InDatum, False) = True Then
                TestDatum = DateTime.Parse(InDatum)
                Rok = TestDatum.Year
                If System.DateTime.IsLeapYear(Rok) Then Ret_Val = True
            End If
        Catch ex As Exception
            Ret_Val = False
            If gHlaAll Then MessageBox.Show(ex.Message)
        End Try
        Return Ret_Val
    End Function
    ''' <summary>
    ''' Removes Kolik characters starting at 1-based OdKud: DelInStr("1.2.2020", 2, 1) keeps Left 1
    ''' "1" and Right 8-2-1+1 = 6 "2.2020", giving "12.2020".
    ''' </summary>
    Public Function DelInStr(ByVal InS As String, ByVal OdKud As Integer, ByVal Kolik As Integer) As String
        Try
            DelInStr = Left(InS, OdKud - 1) & Right(InS, Len(InS) - OdKud - Kolik + 1)
        Catch ex As Exception
            DelInStr = ""
        End Try
    End Function
    Public Function Dve_Tecky(ByVal S As String) As Boolean
        Dve_Tecky = False
        If InStr(1, S, ".") <= 0 Then
        Else
            S = DelInStr(S, InStr(1, S, "."), 1)
            If InStr(1, S, ".") <= 0 Then
            Else
                S = DelInStr(S, InStr(1, S, "."), 1)
                If InStr(1, S, ".") > 0 Then
                Else
                    Dve_Tecky = True
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Pads the day and month to two digits according to where the dots are, e.g. "1.2.2020"
    ''' becomes "01.02.2020"; the year is copied only when the length fits the layout, and text
    ''' matching no layout is left unchanged in the caller's variable.
    ''' </summary>
    Public Sub Doplneni_Nul_Datumu(ByRef Co_ As String)
        Dim Pom_Ret_St As String = ""
        If (Znak1(Co_, 2) = ".") And (Znak1(Co_, 4) = ".") Then
            Pom_Ret_St = "0" & Znak1(Co_, 1) & ".0" & Znak1(Co_, 3) & "."
            If Len(Co_) = 8 Then Pom_Ret_St = Pom_Ret_St & Znak1(Co_, 5) & Znak1(Co_, 6) & Znak1(Co_, 7) & Znak1(Co_, 8)
            Co_ = Pom_Ret_St
        ElseIf (Znak1(Co_, 2) = ".") And (Znak1(Co_, 5) = ".") Then
            Pom_Ret_St = "0" & Znak1(Co_, 1) & "." & Znak1(Co_, 3) & Znak1(Co_, 4) & "."
            If Len(Co_) = 9 Then Pom_Ret_St = Pom_Ret_St & Znak1(Co_, 6) & Znak1(Co_, 7) & Znak1(Co_, 8) & Znak1(Co_, 9)
            Co_ = Pom_Ret_St
        ElseIf (Znak1(Co_, 3) = ".") And (Znak1(Co_, 5) = ".") Then
            Pom_Ret_St = Znak1(Co_, 1) & Znak1(Co_, 2) & ".0" & Znak1(Co_, 4) & "."
            If Len(Co_) = 9 Then Pom_Ret_St = Pom_Ret_St & Znak1(Co_, 6) & Znak1(Co_, 7) & Znak1(Co_, 8) & Znak1(Co_, 9)
            Co_ = Pom_Ret_St
        ElseIf (Znak1(Co_, 3) = ".") And (Znak1(Co_, 6) = ".") Then
            Pom_Ret_St = Znak1(Co_, 1) & Znak1(Co_, 2) & "." & Znak1(Co_, 4) & Znak1(Co_, 5) & "."
            If Len(Co_) = 10 Then Pom_Ret_St = Pom_Ret_St & Znak1(Co_, 7) & Znak1(Co_, 8) & Znak1(Co_, 9) & Znak1(Co_, 10)
            Co_ = Pom_Ret_St
        Else
        End If
    End Sub
    ''' <summary>
    ''' MoznoPrazdneDatum decides whether empty or blank text counts as valid; the year is never
    ''' range-checked, only used for the February leap test.
    ''' </summary>
    Public Function Platne_Datum(ByVal InDat As String, ByVal MoznoPrazdneDatum As Boolean) As Boolean
        Dim Den As Object
        Dim Mes As Byte
        Dim Rok As Short
        Dim Pom_Str_ As String
        Dim I As Object
        Platne_Datum = False
        InDat = MyStr(InDat)
        If Not Je_Text(InDat) Then
            If MoznoPrazdneDatum Then Platne_Datum = True
            Exit Function
        End If
        If Len(InDat) < 8 Then Exit Function
        If Not Dve_Tecky(InDat) Then Exit Function
        ' And binds tighter than Or, so each length and dot-pair triple is one alternative;
        ' "1.12.2020" passes with dots at 2 and 5 and length 9, while "01.2.20201" fails.
        If Not (Znak1(InDat, 2) = "." And Znak1(InDat, 4) = "." And Len(InDat) = 8 Or Znak1(InDat, 2) = "." And Znak1(InDat, 5) = "." And Len(InDat) = 9 Or Znak1(InDat, 3) = "." And Znak1(InDat, 5) = "." And Len(InDat) = 9 Or Znak1(InDat, 3) = "." And Znak1(InDat, 6) = "." And Len(InDat) = 10) Then Exit Function
        ' After padding, the day always sits at 1-2, the month at 4-5 and the year at 7-10, which
        ' the three loops rely on.
        Doplneni_Nul_Datumu(InDat)
        Pom_Str_ = ""
        For I = 1 To 2
            Pom_Str_ = Pom_Str_ & Znak1(InDat, I)
        Next
        ' Val stops at the first non-digit, so "0a" reads as 0, and the range checks below reject
        ' a zero day or month.
        Den = Val(Pom_Str_)
        Pom_Str_ = ""
        For I = 4 To 5
            Pom_Str_ = Pom_Str_ & Znak1(InDat, I)
        Next
        Mes = Val(Pom_Str_)
        Pom_Str_ = ""
        For I = 7 To 10
            Pom_Str_ = Pom_Str_ & Znak1(InDat, I)
        Next
        Rok = Val(Pom_Str_)

        If Not (Mes >= 1 And Mes <= 12) Then Exit Function
        Select Case Mes
            Case 1, 3, 5, 7, 8, 10, 12
                If Not (Den >= 1 And Den <= 31) Then Exit Function
            Case 2
                ' IsLeapYear throws for years below 1, so year 0 is treated as non-leap:
                ' 29.02.2024 is accepted, 29.02.2023 and 29.02.0000 are not.
                If Rok >= 1 AndAlso DateTime.IsLeapYear(Rok) Then
                    If Not (Den >= 1 And Den <= 29) Then Exit Function
                Else
                    If Not (Den >= 1 And Den <= 28) Then Exit Function
                End If
            Case 4, 6, 9, 11
                If Not (Den >= 1 And Den <= 30) Then Exit Function
        End Select
        Platne_Datum = True
    End Function
    Public Function Bez_Lomitka(ByVal InRC As String) As String
        Dim Pom_Bez_ As String = InRC
        Try
            ' Removes a "/" at the 7th character, so "123456/7890" becomes "1234567890". Input
            ' without it there, or of 7 or fewer characters, is returned as given.
            If InRC.Length > 7 Then
                If InRC.Substring(6, 1) = "/" Then
                    Pom_Bez_ = InRC.Substring(0, 6) & InRC.Substring(7)
                End If
            End If
            Return Pom_Bez_
        Catch ex As Exception
            ' Exceptions, such as a Nothing input failing at Length, return the input unchanged.
            If gHlaAll Then MessageBox.Show(ex.Message)
            Return InRC
        End Try
    End Function
    ''' <summary>
    ''' Numeric text is quoted, so "42" gives "'42'"; empty or non-numeric text gives the bare word
    ''' NULL, and IsNumeric follows the current culture's number format.
    ''' </summary>
    Public Function NumNull_DoTbl(ByVal InNum As String) As String
        If Len(InNum) = 0 Then
            Return "NULL"
        ElseIf IsNumeric(InNum) Then
            Return "'" & InNum & "'"
        Else
            Return "NULL"
        End If
    End Function
    ''' <summary>
    ''' Like the other MyC* helpers, DBNull and any failed conversion both give 0.
    ''' </summary>
    Public Function MyCSng(ByVal InVar As Object) As Single
        Try
            If IsDBNull(InVar) Then
                Return 0
            Else
                Return CSng(InVar)
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function MyCDbl(ByVal InVar As Object) As Double
        Try
            If IsDBNull(InVar) Then
                Return 0
            Else
                Return CDbl(InVar)
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function MyCCur(ByVal InVar As Object) As Decimal
        Try
            If IsDBNull(InVar) Then
                Return 0
            Else
                Return CDec(InVar)
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' CBool accepts "True"/"False" text and numbers, where any nonzero value is True; DBNull and
    ''' anything else give False.
    ''' </summary>
    Public Function MyCBool(ByVal InVar As Object) As Boolean
        Try
            If IsDBNull(InVar) Then
                Return False
            Else
                Return CBool(InVar)
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Nula only affects DBNull, which gives 0 or 1; a value outside 0 to 255, such as 300 or -1,
    ''' throws in CByte and gives 0 whatever Nula is.
    ''' </summary>
    Public Function MyCByte(ByVal InVar As Object, Optional ByVal Nula As Boolean = True) As Byte
        Try
            If IsDBNull(InVar) Then
                If Nula Then
                    Return 0
                Else
                    Return 1
                End If
            Else
                Return CByte(InVar)
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the 1-based character as a one-letter String, or "" when the position is outside the
    ''' string or not positive; Len of Nothing is 0, so Nothing also gives "".
    ''' </summary>
    Public Function SP1(ByVal InS As String, ByVal POZ As Short) As String
        Dim Ret_S_ As String = ""
        If Len(InS) > 0 Then
            If POZ > 0 Then
                If Len(InS) >= POZ Then Ret_S_ = Mid(InS, POZ, 1)
            End If
        End If
        Return Ret_S_
    End Function
    ''' <summary>
    ''' Runs the same checks as Platne_Datum through SP1 instead of Znak1, but empty or blank text
    ''' is always invalid.
    ''' </summary>
    Public Function Platne_Datum_SQL(ByVal InDat As String) As Boolean
        Dim Den, Mes As Short
        Dim Rok As Short
        Dim Pom_Str_ As String
        Dim I As Short
        Platne_Datum_SQL = False
        InDat = MyStr(InDat)
        If Len(InDat) = 0 Then Exit Function
        If Len(InDat) < 8 Then Exit Function 'min je 8 
        If Not Dve_Tecky(InDat) Then Exit Function
        If Not (SP1(InDat, 2) = "." And SP1(InDat, 4) = "." And Len(InDat) = 8 Or SP1(InDat, 2) = "." And SP1(InDat, 5) = "." And Len(InDat) = 9 Or SP1(InDat, 3) = "." And SP1(InDat, 5) = "." And Len(InDat) = 9 Or SP1(InDat, 3) = "." And SP1(InDat, 6) = "." And Len(InDat) = 10) Then Exit Function
        Doplneni_Nul_Datumu(InDat)
        Pom_Str_ = ""
        For I = 1 To 2
            Pom_Str_ = Pom_Str_ & SP1(InDat, I)
        Next
        Den = Val(Pom_Str_)
        Pom_Str_ = ""
        For I = 4 To 5
            Pom_Str_ = Pom_Str_ & SP1(InDat, I)
        Next
        Mes = Val(Pom_Str_)
        Pom_Str_ = ""
        For I = 7 To 10
            Pom_Str_ = Pom_Str_ & SP1(InDat, I)
        Next
        Rok = Val(Pom_Str_)

        If Not (Mes >= 1 And Mes <= 12) Then Exit Function
        Select Case Mes
            Case 1, 3, 5, 7, 8, 10, 12
                If Not (Den >= 1 And Den <= 31) Then Exit Function
            Case 2
                If Rok >= 1 AndAlso DateTime.IsLeapYear(Rok) Then
                    If Not (Den >= 1 And Den <= 29) Then Exit Function
                Else
                    If Not (Den >= 1 And Den <= 28) Then Exit Function
                End If
            Case 4, 6, 9, 11
                If Not (Den >= 1 And Den <= 30) Then Exit Function
        End Select
        Platne_Datum_SQL = True
    End Function
    ''' <summary>
    ''' Turns d.m.y text into a Date and falls back to Today, or to the default Date when
    ''' PrazdneDatum is True. With FormatC = 1, yyyyMMdd text is first reordered, so "20240315"
    ''' becomes "15.03.2024".
    ''' </summary>
    Public Function eDat(ByVal DatumStr As String, Optional ByRef FormatC As Short = 0, Optional ByRef PrazdneDatum As Boolean = False) As Date
        Dim DatDOCASNE As Date
        Dim T1, DEN, MES, ROK As Short
        If Not PrazdneDatum Then DatDOCASNE = Today
        If FormatC = 1 Then
            DatumStr = Mid(DatumStr, 7, 2) & "." & Mid(DatumStr, 5, 2) & "." & Mid(DatumStr, 1, 4)
        End If
        DatumStr = Trim(DatumStr)
        ' Longer text is cut to 10 characters and anything from the first space is dropped, so
        ' "5.3.2024 10:00" becomes "5.3.2024 1" and then "5.3.2024".
        If Len(DatumStr) > 10 Then
            DatumStr = Trim(Left(DatumStr, 10))
            T1 = InStr(1, DatumStr, " ")
            If T1 > 0 Then DatumStr = Trim(Left(DatumStr, T1 - 1))
        End If
        DEN = 0 : MES = 0 : ROK = 0
        T1 = InStr(1, DatumStr, ".")
        ' When no first dot is found, T1 is 0 and the search for the second dot starts at position
        ' 1.
        Dim T2 As Short = InStr(T1 + 1, DatumStr, ".")
        If T1 > 0 And T2 > 0 Then
            DEN = Mid(DatumStr, 1, T1 - 1)
            MES = Mid(DatumStr, T1 + 1, T2 - T1 - 1)
            ROK = Mid(DatumStr, T2 + 1, Len(DatumStr) - T2)
        End If
        ' The day is only checked against 1 to 31, and DateSerial rolls an excess day forward, so
        ' 31.4.2024 gives 1 May 2024.
        If DEN > 0 And DEN < 32 And MES > 0 And MES < 13 And ROK >= 0 And ROK < 4000 Then
            If ROK >= 0 And ROK <= 99 Then
                ' Two-digit years pivot on the current year's last two digits: when Year(Now) Mod
                ' 100 is 25, "24" becomes 2024 and "25" becomes 1925.
                If ROK < (Year(Now) Mod 100) Then
                    ROK = ROK + 2000
                Else
                    ROK = ROK + 1900
                End If
            End If
            DatDOCASNE = DateSerial(ROK, MES, DEN)
        End If
        Err.Clear()
        ' Formatting as "dd.MM.yyyy" and reading it back with DateValue drops any time part; the
        ' read follows the current culture's date settings.
        Return DateValue(DatDOCASNE.ToString("dd.MM.yyyy"))
    End Function
    ''' <summary>
    ''' The text is checked with Platne_Datum_SQL and converted with eDat, and the Date is joined
    ''' into quotes by string conversion; since eDat returns midnight, only the date appears, in the
    ''' current culture's short date form.
    ''' </summary>
    Public Function DateNull_DoTbl(ByVal InDate As String) As String
        Dim Ret_Str As String
        If Platne_Datum_SQL(InDate) Then
            Dim Pom_D_ As Date = eDat(InDate, , False)
            Ret_Str = "'" & Pom_D_ & "'"
        Else
            Ret_Str = "NULL"
        End If
        Return Ret_Str
    End Function
End Module

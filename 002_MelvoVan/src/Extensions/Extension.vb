' Small extension helpers for WinForms code: a blank combo entry, URL-encoded date text, turning
' Nothing into an empty string, first-letter capitalisation, Czech ANO/NE and 0/1 flag text, left
' padding with spaces, and formatted appends to a RichTextBox. The text helpers from
' capitalisation to padding catch any exception, log it through the shared NLog logger and return
' a fallback value instead of throwing.
Imports System.Runtime.CompilerServices

Namespace Extensions
    Module Extension
        Private ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger

        <Extension()> _
        Sub AddEmptyComboItem(list As System.Collections.IList)
            ' Add appends to the end of the list, so the blank item comes first only if this is
            ' called while the list is still empty.
            list.Add(New Isin.eOckovani.ComboItem("", ""))
        End Sub


        <Extension()> _
        Public Function ToUrlParam(datum As Date) As String
            ' The round-trip "O" format keeps fractional seconds and any offset or Z suffix;
            ' UrlEncode then escapes the colons and any plus sign so the value survives in a query
            ' string.
            Return System.Web.HttpUtility.UrlEncode(datum.ToString("O"))
        End Function

        <Extension()> _
        Public Function ToUrlNoTime(datum As Date) As String
            ' Keeps the date and the time to whole seconds but drops fractional seconds and any
            ' zone suffix that ToUrlParam would include.
            Return System.Web.HttpUtility.UrlEncode(datum.ToString("yyyy-MM-ddTHH:mm:ss"))
        End Function

        <Extension()> _
        Public Function ToSql(s As String) As String

            If s Is Nothing Then
                Return ""
            End If
            Return s
        End Function


    <Extension()> _
    Public Function PrvniVelke(s As String) As String
        Try
            If IsNothing(s) Then Return s
            s = Common.ClassFce.MyStr(s, True)
            If String.IsNullOrEmpty(s) Or IsNothing(s) Or s.Length = 0 Then Return s
            If s.Length = 1 Then Return s.ToUpper
            ' Example: "pRAHA" becomes "Praha"; only the first character is raised and all the
            ' rest lowered, so "nové MĚSTO" becomes "Nové město".
            Return s.Substring(0, 1).ToUpper & s.Substring(1).ToLower
        Catch ex As Exception
            Logger.Error(ex)
        End Try
        Return s
    End Function

    <Extension> _
    Public Function BoolStr(tf As Boolean) As String
        Try
            If tf Then Return "ANO"
            Return "NE"
        Catch ex As Exception
            Logger.Error(ex)
        End Try
        Return ""
    End Function

    <Extension> _
    Public Function AnoNe01(s As String) As String
        Try
            ' Only the exact text "1" gives ANO; Nothing, "", " 1" and "0" all give NE, which
            ' matches the "1"/"0" encoding produced by Dej_01_TF.
            If s = "1" Then Return "ANO"
            Return "NE"
        Catch ex As Exception
            Logger.Error(ex)
        End Try
        Return ""
    End Function

    <Extension> _
    Public Function Dej_01_TF(b As Boolean) As String
        Try
            If b Then Return "1"
            Return "0"
        Catch ex As Exception
            Logger.Error(ex)
        End Try
        Return "0"
    End Function

    <Extension> _
    Public Function MezPred(s As String, poc As Integer) As String
        Dim mezery = "                                                                                                                              "
        Try
            ' MezPred("ab", 3) gives "   ab"; a poc longer than the space literal makes Substring
            ' throw, which is logged, and s comes back unpadded.
            If poc > 0 Then Return mezery.Substring(0, poc) & s
            Return s
        Catch ex As Exception
            Logger.Error(ex)
        End Try
        Return s
    End Function
    <Extension()>
    Public Sub AppendText(box As RichTextBox, text As String, forecolor As Color, font As Font, Optional enter As String = "")
        ' Collapsing the selection at the end makes the colour and font set below apply only to
        ' the text appended next.
        box.SelectionStart = box.TextLength
        box.SelectionLength = 0

        box.SelectionColor = forecolor
        box.SelectionFont = font
        ' Nothing appends no line break, the default "" appends one CRLF, vbCrLf appends two, and
        ' any other value appends a CRLF followed by that value as written.
        If IsNothing(enter) Then
            box.AppendText(text)
        Else
            If enter = "" Then
                box.AppendText(text & vbCrLf)
            Else
                If enter = vbCrLf Then
                    box.AppendText(text & vbCrLf & vbCrLf)
                Else
                    box.AppendText(text & vbCrLf & enter)
                End If
            End If
        End If
        ' Restoring the box defaults keeps later typing or plain AppendText calls from inheriting
        ' this colour and font.
        box.SelectionColor = box.ForeColor
        box.SelectionFont = box.Font
    End Sub

End Module
End Namespace

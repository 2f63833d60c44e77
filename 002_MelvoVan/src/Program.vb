Imports System.IO

''' <summary>
''' Start of MelvoVan: the caller names one job and its switches, e.g.
''' MelvoVan.exe ZVB6 Tisk_Cytologicke_Pruvodky. The job reads Temp\&lt;Job&gt;.tmp and writes
''' Temp\Answer.tmp.
''' </summary>
Public Class Program

    ''' <summary>
    ''' Jobs by the name of their public entry method, ignoring case; the Integer is the number
    ''' that follows the name on the command line (0 when none).
    ''' </summary>
    Private Shared ReadOnly Ulohy As New Dictionary(Of String, Action(Of Integer))(StringComparer.OrdinalIgnoreCase) From {
        {"Tisk_Html_Souboru", Sub(n) HtmlViewer.ClassHtmlViewer.Tisk_Html_Souboru()},
        {"Tisk_Cytologicke_Pruvodky", Sub(n) Cytol.ClassCytol.Tisk_Cytologicke_Pruvodky()}
    }

    <STAThread>
    Public Shared Sub Main(ByVal cmdArgs As String())
        Try
            ' Trailing backslash lets file names append directly; set first, so that every error
            ' can reach Temp\Answer.tmp.
            GCestaProg = Application.StartupPath & "\"
            GCestaData = GCestaProg & "Data\"
            GCestaTemp = GCestaProg & "Temp\"
            GCestaCise = GCestaProg & "Cise\"
            GCestaDoku = GCestaProg & "Doku\"
            GCestaSave = GCestaProg & "Save\"
            For Each cesta In {GCestaData, GCestaTemp, GCestaCise, GCestaDoku, GCestaSave}
                If Not Directory_Exists(cesta) Then Directory.CreateDirectory(cesta)
            Next
            Medical = MyCInt(Configuration.ConfigurationManager.AppSettings("Medical"))

            ' Switches match GlobalParams field names ignoring case and set them True.
            Dim reflectedFields As List(Of String) =
        GetType(GlobalParams).GetFields().Select(Function(info) info.Name).ToList()

            Dim gps = New GlobalParams()
            Dim uloha As String = Nothing
            Dim cislo As Integer = 0

            For i As Integer = 0 To cmdArgs.Length - 1
                Dim line = cmdArgs(i).ToUpperInvariant()
                Dim fieldName = reflectedFields.Find(Function(s) s.ToUpperInvariant() = line)
                If Not IsNothing(fieldName) Then
                    CallByName(gps, fieldName, CallType.Let, True)
                ElseIf Ulohy.ContainsKey(cmdArgs(i)) Then
                    uloha = cmdArgs(i)
                    If i + 1 < cmdArgs.Length AndAlso Integer.TryParse(cmdArgs(i + 1), cislo) Then i += 1
                End If
            Next

            If uloha Is Nothing Then
                Zapis_Chyby_do_Answer_TMP("Ve spouštěcím řádku schází známá úloha:  " & String.Join(" ", cmdArgs), "Sub Main")
                Return
            End If

            Cti_Ini()
            Application.EnableVisualStyles()
            Ulohy(uloha)(cislo)

        Catch ex As Exception
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Sub Main")
        End Try
    End Sub

End Class

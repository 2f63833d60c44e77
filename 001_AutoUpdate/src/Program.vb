''' <summary>
''' Startup entry point that turns command-line switches into GlobalParams flags, creates the Cise,
''' Data and Temp folders under the program directory if they are missing, then runs one mode: XML
''' creation, restriction XML creation, compression, or the update form. Any exception thrown during
''' startup is written to the error file instead of propagating.
''' </summary>
Public Class Program

    <STAThread>
    Public Shared Sub Main(ByVal cmdArgs As String())
        Try
            Dim reflectedFields As List(Of String) =
        GetType(GlobalParams).GetFields().Select(Function(info) info.Name).ToList()

            Dim gps = New GlobalParams()

            For Each line In cmdArgs
                line = line.ToUpperInvariant()
                ' The match ignores case, so "crexml" becomes "CREXML" and selects the CreXml
                ' field; Find returns Nothing for an unknown argument, which is then ignored.
                Dim fieldName = reflectedFields.Find(Function(s) s.ToUpperInvariant() = line)
                If Not IsNothing(fieldName) Then
                    ' Matched fields are only ever set to True, so arguments switch flags on and
                    ' carry no values.
                    CallByName(gps, fieldName, CallType.Let, True)
                End If
            Next

            ' Each path ends with a backslash so that folder and file names can be appended
            ' directly.
            GCestaProg = Application.StartupPath & "\"
            GCestaData = GCestaProg & "Data\"
            GCestaTemp = GCestaProg & "Temp\"
            GCestaCise = GCestaProg & "Cise\"
            If Directory_Exists(GCestaCise) = False Then Call Directory_Create(GCestaCise)
            If Directory_Exists(GCestaData) = False Then Call Directory_Create(GCestaData)
            If Directory_Exists(GCestaTemp) = False Then Call Directory_Create(GCestaTemp)
            Application.EnableVisualStyles()
            ' If several switches are given, only the first one in the order CreXml, CreRes,
            ' Compress runs.
            If GlobalParams.CreXml Then
                AutoUpdateCreateXml()
            ElseIf GlobalParams.CreRes Then
                AutoUpdateCreateXmlRestriction()
            ElseIf GlobalParams.Compress Then
                If Compress_File(GCestaNoveCise & "NoveCise.mdb", GCestaNoveCise & "NoveCise.mdb.gz") = True Then
                    MessageBox.Show("Komprese proběhla vpořádku !", "Info ...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            Else
                Dim fupd = New FormAUpd
                ' The form is shown only when FormInit returns True; otherwise the program exits
                ' without showing it.
                If fupd.FormInit = True Then
                    Application.Run(fupd)
                    fupd = Nothing
                Else
                    fupd = Nothing
                End If
            End If


        Catch ex As Exception
            Call ErrorWriteFileTxt(ex.Message, "Sub Main", "", "", "")
        End Try
    End Sub

End Class

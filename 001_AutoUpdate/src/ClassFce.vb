' Static helpers wrap file and directory operations, string-to-number conversion, date checking,
' error logging and GZip compression. Each catches its own exceptions and returns a flag or
' fallback value, so callers never see an exception. MyStr does the shared cleanup that Je_Text
' builds on, and Je_Text in turn gates Platne_Datum and the optional lines in ErrorWriteFileTxt.
' Compress_File and DeCompress_File check the source with File_Exists and clear the destination
' with File_Kill before streaming. GlobalParams.HlaAll decides whether failures also pop up a
' message box.
Imports System.IO.File
Imports System.IO.Directory
Imports System.IO
Imports System.Globalization
Imports System.Text

Public Class ClassFce
#Region "Souborové funkce"
    ''' <summary>
    ''' Existence souboru - zda existuje
    ''' </summary>
    ''' <param name="inCelaCesta">UCesta.Soubor.příp</param>
    ''' <returns>ano/ne</returns>
    Public Shared Function File_Exists(ByVal inCelaCesta As String) As Boolean
        Try
            ' A path to a directory also gives False, since File.Exists only matches files.
            File_Exists = System.IO.File.Exists(inCelaCesta)
        Catch
            File_Exists = False
        End Try
    End Function
    ''' <summary>
    ''' Kopie Souboru
    ''' </summary>
    ''' <param name="inCestaOdkud">UCestaStazKde.Soubor.příp</param>
    ''' <param name="inCestaKam">UCestaKam.Soubor.příp</param>
    ''' <returns>ano/ne</returns>
    Public Shared Function File_Copy(ByVal inCestaOdkud As String, ByVal inCestaKam As String, Optional inOverWrite As Boolean = True) As Boolean
        Try
            ' With inOverWrite left at True an existing target is replaced; with False an existing
            ' target makes Copy throw and the result is False.
            IO.File.Copy(inCestaOdkud, inCestaKam, inOverWrite)
            File_Copy = True
        Catch ex As Exception
            File_Copy = False
        End Try
    End Function
    ''' <summary>
    ''' Presun souboru
    ''' </summary>
    ''' <param name="inCelaCestaOdkud">UCestaStazKde.Soubor.příp</param>
    ''' <param name="inCelaCestaKam">UCestaKam.Soubor.příp</param>
    ''' <returns>ano/ne</returns>
    Public Shared Function File_Move(ByVal inCelaCestaOdkud As String, ByVal inCelaCestaKam As String) As Boolean
        Try
            ' File.Move throws when the target already exists, so that case returns False.
            System.IO.File.Move(inCelaCestaOdkud, inCelaCestaKam)
            File_Move = True
        Catch
            File_Move = False
        End Try
    End Function
    ''' <summary>
    ''' Přejmenování souboru
    ''' </summary>
    ''' <param name="inCelaCestaOld">UCesta.Starý soubor.příp</param>
    ''' <param name="novySoubor">Nový soubor.přípona</param>
    ''' <returns>ano/ne</returns>
    Public Shared Function File_Rename(ByVal inCelaCestaOld As String, ByVal novySoubor As String) As Boolean
        Try
            ' The second argument must be a bare file name; a value containing a path separator
            ' makes RenameFile throw and the result is False.
            My.Computer.FileSystem.RenameFile(inCelaCestaOld, novySoubor)
            File_Rename = True
        Catch ex As Exception
            File_Rename = False
        End Try
    End Function
    ''' <summary>
    ''' Zruš soubor
    ''' </summary>
    ''' <param name="inCelaCesta">UCesta.Soubor.příp</param>
    ''' <returns>ano/ne</returns>
    Public Shared Function File_Delete(ByVal inCelaCesta As String) As Boolean
        Try
            ' File.Delete does not throw for a missing file, so that case still returns True; a
            ' locked file or missing folder returns False.
            System.IO.File.Delete(inCelaCesta)
            File_Delete = True
        Catch
            File_Delete = False
        End Try
    End Function
    ''' <summary>
    ''' Zdělej soubor zmizet
    ''' </summary>
    ''' <param name="inCelaCesta">UCesta.Soubor.příp</param>
    ''' <returns>ano/ne</returns>
    Public Shared Function File_Kill(ByVal inCelaCesta As String) As Boolean
        Try
            ' The existence check means a missing file counts as success; the compression
            ' functions rely on this to clear their destination.
            If System.IO.File.Exists(inCelaCesta) Then System.IO.File.Delete(inCelaCesta)
            File_Kill = True
        Catch ex As Exception
            File_Kill = False
        End Try
    End Function

    Public Shared Function Directory_Exists(ByVal inCelaCesta As String) As Boolean
        Try
            Directory_Exists = System.IO.Directory.Exists(inCelaCesta)
        Catch
            Directory_Exists = False
        End Try
    End Function
    Public Shared Function Directory_Create(ByVal inCelaCesta As String) As Boolean
        Try
            ' CreateDirectory also builds missing parent folders and succeeds when the folder
            ' already exists.
            System.IO.Directory.CreateDirectory(inCelaCesta)
            Directory_Create = True
        Catch
            Directory_Create = False
        End Try
    End Function
#End Region

#Region "Převody"
    ''' <summary>
    ''' Turns any value into text, trims it when inTrim is set, then replaces each apostrophe with a
    ''' space. A Nothing value throws inside ToString and falls to the Catch, giving "".
    ''' </summary>
    Public Shared Function MyStr(ByVal inVar As Object, Optional ByVal inTrim As Boolean = True) As String

        Dim myv As String = ""

        Try
            myv = inVar.ToString()
            If String.IsNullOrEmpty(myv) Then
                myv = ""
            Else
                If inTrim Then myv = myv.Trim()
            End If
            ' Trimming runs before the replacement, so " it's " becomes "it s", while "'" alone
            ' becomes " " and is not trimmed again.
            If myv.Contains("'") Then
                MyStr = myv.Replace("'"c, " "c)
            Else
                MyStr = myv
            End If
        Catch
            MyStr = ""
        End Try
    End Function
    ''' <summary>
    ''' True when the value still has characters after MyStr; Nothing, "" and whitespace-only give
    ''' False, but a lone apostrophe gives True because it turns into a space after the trim.
    ''' </summary>
    Public Shared Function Je_Text(ByVal inVar As Object) As Boolean

        Dim myv As String = ""

        Try
            If inVar IsNot Nothing Then
                myv = inVar.ToString()
                myv = MyStr(myv, True)
                If String.IsNullOrEmpty(myv) Or IsNothing(myv) Or myv.Length = 0 Then
                    Je_Text = False
                Else
                    Je_Text = True
                End If
            Else
                Je_Text = False
            End If
        Catch
            Je_Text = False
        End Try
    End Function
    ''' <summary>
    ''' Vrací string jako INT
    ''' </summary>
    ''' <param name="inVar"></param>
    ''' <returns></returns>
    Public Shared Function MyCInt(ByVal inVar As Object) As Integer
        Dim myv As String = ""

        Try
            If inVar IsNot Nothing Then
                myv = inVar.ToString()
                If String.IsNullOrEmpty(myv) Or IsNothing(myv) Or myv.Length = 0 Then
                    MyCInt = 0
                Else
                    ' Convert.ToInt32 parses with the current culture and accepts surrounding
                    ' spaces, so " 42 " gives 42, while "3.5", "abc" or a value above
                    ' Integer.MaxValue throw and end as 0.
                    MyCInt = Convert.ToInt32(myv)
                End If
            Else
                MyCInt = 0
            End If
        Catch
            MyCInt = 0
        End Try
    End Function
    ''' <summary>
    ''' Vrací string jako LONG
    ''' </summary>
    ''' <param name="inVar"></param>
    ''' <returns></returns>
    Public Shared Function MyCLng(ByVal inVar As Object) As Long
        Dim myv As String = ""

        Try
            If inVar IsNot Nothing Then
                myv = inVar.ToString()
                If String.IsNullOrEmpty(myv) Or IsNothing(myv) Or myv.Length = 0 Then
                    MyCLng = 0
                Else
                    MyCLng = Convert.ToInt64(myv)
                End If
            Else
                MyCLng = 0
            End If
        Catch
            MyCLng = 0
        End Try

    End Function
#End Region

#Region "Kontroly"
    ''' <summary>
    ''' Testuje zda je zadané datum platné.
    ''' </summary>
    ''' <param name="inDateStr">Datum k testování</param>
    ''' <param name="inMoznoPrazdnyStr">true/false</param>
    ''' <returns>True nebo False</returns>
    Public Shared Function Platne_Datum(ByVal inDateStr As String, ByVal inMoznoPrazdnyStr As Boolean) As Boolean

        ' The four patterns accept day and month with or without a leading zero, dot-separated,
        ' with a four-digit year.
        Dim formats() As String = {"d.MM.yyyy", "dd.MM.yyyy", "dd.M.yyyy", "d.M.yyyy"}

        Try
            ' Empty or whitespace-only input skips parsing and the result is simply
            ' inMoznoPrazdnyStr.
            If Je_Text(inDateStr) Then
                Dim dateValue As Date
                ' Parsing uses the untrimmed string with DateTimeStyles.None, so surrounding
                ' spaces make an otherwise valid date return False.
                If Date.TryParseExact(inDateStr, formats, System.Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dateValue) Then
                    Platne_Datum = True
                Else
                    Platne_Datum = False
                End If
            Else
                If inMoznoPrazdnyStr Then
                    Platne_Datum = True
                Else
                    Platne_Datum = False
                End If
            End If
        Catch
            Platne_Datum = False
        End Try
    End Function
#End Region

#Region "Tisk"
    ''' <summary>
    ''' Vrací string složený z pomlček(—) jako linku pro tisk
    ''' </summary>
    ''' <param name="inKolik"></param>
    ''' <returns></returns>
    Public Shared Function Linka(inKolik As Integer) As String
        Try
            ' ChrW(8212) is the em dash; Linka(3) gives three of them, 0 gives "", and a negative
            ' count throws inside PadRight and returns "".
            Linka = "".PadRight(inKolik, ChrW(8212))
        Catch ex As Exception
            Linka = ""
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Zápis chyby do AutoUpdateErr.txt v adresáři ClassDekl.GCestaData
    ''' </summary>
    ''' <param name="errStr">Systémová chyba</param>
    ''' <param name="odkudVolano">Identifikace systému v němž došlo k chybě</param>
    ''' <param name="text1">Další info 1</param>
    ''' <param name="text2">Další info 2</param>
    ''' <param name="text3">Další info 3</param>
    Public Shared Sub ErrorWriteFileTxt(ByVal errStr As String, ByVal odkudVolano As String, Optional ByVal text1 As String = "", Optional ByVal text2 As String = "", Optional ByVal text3 As String = "")

        ' Passed as the append flag of StreamWriter, so an existing log is extended rather than
        ' overwritten.
        Dim existuje As Boolean = True

        Try
            ' The log path is GCestaData joined directly to the file name, so that value must end
            ' with a path separator.
            If Not ClassFce.Directory_Exists(ClassDekl.GCestaData) Then ClassFce.Directory_Create(ClassDekl.GCestaData)

            If Not ClassFce.File_Exists(ClassDekl.GCestaData & "AutoUpdateErr.txt") Then existuje = False

            ' Writes with the platform's default encoding, so the Czech labels depend on that
            ' setting.
            Using writer As New System.IO.StreamWriter(ClassDekl.GCestaData & "AutoUpdateErr.txt", existuje, System.Text.Encoding.Default)
                ' Each entry is a timestamp line, the error, the caller, up to three extra lines
                ' and an 80-dash separator.
                writer.WriteLine("Datum,čas:".PadRight(20) & Format(Now, "dd.MM.yyyy") & "  " & Format(Now, "HH:mm:ss"))
                writer.WriteLine("Chyba:".PadRight(20) & errStr)
                writer.WriteLine("Voláno z:".PadRight(20) & odkudVolano)
                ' Je_Text drops empty or whitespace-only extras so they leave no blank labelled
                ' lines.
                If Je_Text(text1) Then writer.WriteLine("Text 1:".PadRight(20) & text1)
                If Je_Text(text2) Then writer.WriteLine("Text 2:".PadRight(20) & text2)
                If Je_Text(text3) Then writer.WriteLine("Text 3:".PadRight(20) & text3)
                writer.WriteLine(ClassFce.Linka(80))
                writer.Close()
            End Using

            ' The log is written whether or not HlaAll is set; only the dialog depends on it.
            If GlobalParams.HlaAll Then MessageBox.Show(errStr, odkudVolano, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' Failures while logging are swallowed and shown only when HlaAll is on.
            If GlobalParams.HlaAll Then MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' GZip-compresses source into destination and returns True on success; any failure returns
    ''' False and shows a dialog only when HlaAll is on.
    ''' </summary>
    Public Shared Function Compress_File(ByVal source As String, ByVal destination As String) As Boolean


        Try
            If Not File_Exists(source) Then Throw New FileNotFoundException
            ' If the old destination cannot be deleted, nothing is written and the result is
            ' False.
            If File_Kill(destination) Then
                Dim fileToBeCon As New FileInfo(source)
                Using originalFile As FileStream = fileToBeCon.OpenRead()
                    Using compressedFile As FileStream = IO.File.Create(destination)
                        'Stream to compress
                        Using decompressedStream As New Compression.GZipStream(compressedFile, Compression.CompressionMode.Compress)
                            originalFile.CopyTo(decompressedStream)
                            Application.DoEvents()
                            ' The Return runs before the Using blocks dispose, and the GZip stream
                            ' closes first so its trailer is flushed before the file is closed; an
                            ' error during that flush is still caught and returns False.
                            Return True
                        End Using
                    End Using
                End Using
            Else
                Return False
            End If
        Catch ex As FileNotFoundException
            If GlobalParams.HlaAll Then MessageBox.Show(ex.Message.ToString, "Chyba ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            If GlobalParams.HlaAll Then MessageBox.Show(ex.Message.ToString, "Chyba ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reverses Compress_File by reading source through a GZip stream into a freshly created
    ''' destination.
    ''' </summary>
    Public Shared Function DeCompress_File(ByVal source As String, ByVal destination As String) As Boolean

        Try
            If Not File_Exists(source) Then Throw New FileNotFoundException
            If File_Kill(destination) Then
                Dim fileToBeDecon As New FileInfo(source)
                Using originalFile As FileStream = fileToBeDecon.OpenRead()
                    ' The destination is created before decoding, so a source that is not GZip
                    ' data throws during the copy and leaves an empty or partial destination while
                    ' returning False.
                    Using compressedFile As FileStream = IO.File.Create(destination)
                        'Stream to decompress
                        Using decompressedStream As New Compression.GZipStream(originalFile, Compression.CompressionMode.Decompress)
                            decompressedStream.CopyTo(compressedFile)
                            Application.DoEvents()
                            Return True
                        End Using
                    End Using
                End Using
            Else
                Return False
            End If
        Catch ex As FileNotFoundException
            If GlobalParams.HlaAll Then MessageBox.Show(ex.Message.ToString, "Chyba ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            If GlobalParams.HlaAll Then MessageBox.Show(ex.Message.ToString, "Chyba ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function


End Class

Imports System.Diagnostics
Imports System.Text

''' <summary>
''' Runs MelvoVan.exe under Mono from a fresh copy of the build output, as the caller program does:
''' input into Temp, the job and its switches on the command line, the answer read from Temp.
''' Needs an X display (run the tests under xvfb-run -a) and the CUPS-PDF printer "PDF".
''' </summary>
Public Class AppRun
    Public ReadOnly Dir As String

    Public Sub New()
        Dim src = Path.GetDirectoryName(New Uri(GetType(MelvoVan.Program).Assembly.CodeBase).LocalPath)
        Dir = Path.Combine(Path.GetTempPath(), "mv_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dir, "Temp"))
        For Each f In Directory.GetFiles(src)
            File.Copy(f, Path.Combine(Dir, Path.GetFileName(f)))
        Next
    End Sub

    ''' <summary>Starts the exe in its folder; the caller waits for it.</summary>
    Public Function Start(ParamArray args As String()) As Process
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")) Then Throw New InvalidOperationException("No X display: run the tests under xvfb-run -a.")
        Dim psi As New ProcessStartInfo("mono", "MelvoVan.exe " & String.Join(" ", args)) With {.WorkingDirectory = Dir, .UseShellExecute = False}
        psi.EnvironmentVariables("LANG") = "cs_CZ.UTF-8"
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    Public Sub Run(ParamArray args As String())
        Using p = Start(args)
            If Not p.WaitForExit(120000) Then p.Kill() : Throw New TimeoutException(String.Join(" ", args))
        End Using
    End Sub

    ''' <summary>Sets an appSetting in this copy's MelvoVan.exe.config (e.g. ConnectionCheck to a stand-in the test runs).</summary>
    Public Sub Nastav(ByVal klic As String, ByVal hodnota As String)
        Dim cfg = Soubor("MelvoVan.exe.config")
        Dim x = XDocument.Load(cfg)
        Dim prvek = x.Root.Element("appSettings").Elements("add").SingleOrDefault(Function(e) e.@key = klic)
        If prvek Is Nothing Then
            x.Root.Element("appSettings").Add(New XElement("add", New XAttribute("key", klic), New XAttribute("value", hodnota)))
        Else
            prvek.@value = hodnota
        End If
        x.Save(cfg)
    End Sub

    ''' <summary>Writes a job's input file into Temp, one field a line, as the caller does.</summary>
    Public Sub Pis_Tmp(ByVal jmeno As String, ParamArray radky As String())
        File.WriteAllLines(Soubor(Path.Combine("Temp", jmeno)), radky, Encoding.Default)
    End Sub

    Public Function Answer() As String()
        Dim a = Soubor("Temp/Answer.tmp")
        Return If(File.Exists(a), File.ReadAllLines(a, Encoding.Default), New String() {})
    End Function

    Public Function Soubor(ByVal relCesta As String) As String
        Return Path.Combine(Dir, relCesta.Replace("\", "/"))
    End Function

    ''' <summary>Folder where CUPS-PDF leaves the printed jobs of this user.</summary>
    Public Shared ReadOnly Property PdfDir As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")

    Public Shared Function Pdfs() As String()
        Return If(Directory.Exists(PdfDir), Directory.GetFiles(PdfDir, "*.pdf"), New String() {})
    End Function

    ''' <summary>Text of the PDFs that appeared since pred, waiting for CUPS until pocet are there.</summary>
    Public Shared Function Nove_Pdf(ByVal pred As String(), ByVal pocet As Integer) As String()
        Dim nove As String() = {}
        For i = 1 To 60
            nove = Pdfs().Except(pred).ToArray()
            If nove.Length >= pocet Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Threading.Thread.Sleep(1000)
        Return nove.Select(Function(f) Text_Pdf(f)).ToArray()
    End Function

    Public Shared Function Text_Pdf(ByVal pdf As String) As String
        Dim psi As New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            Dim t = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return t
        End Using
    End Function
End Class

Imports System.IO
Imports System.Text
Imports System.CodeDom.Compiler
Imports System.Reflection
Imports Microsoft.CSharp
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices

''' <summary>
''' Compiles VB or C# source, from a string or a file, into an executable using CodeDom. It can also
''' launch the result. Calls must follow this order: NetCompilerWählen, then NetCompilerEinstellen,
''' then a compile call. The provider and the parameters are kept as fields between calls.
''' </summary>
Public Class cNetCompiler

    Private cpParameters As New CompilerParameters
    Private cdp As CodeDomProvider
    ''' <summary>
    ''' Set when NetCompilerEinstellen rejects its input. While it is set, the compile methods
    ''' return without compiling.
    ''' </summary>
    Private sperr As Boolean


    Sub New()
    End Sub

    ''' <summary>
    ''' False selects the VB provider and True selects C#. This must run before any compile call,
    ''' because cdp stays Nothing until then.
    ''' </summary>
    Sub NetCompilerWählen(ByVal wCompiler As Boolean)
        If wCompiler = False Then
            cdp = New VBCodeProvider
        Else
            cdp = New CSharpCodeProvider
        End If
        sperr = False
    End Sub

    ''' <summary>
    ''' cpParameters persists between calls. Each call adds every currently loaded assembly to
    ''' ReferencedAssemblies again.
    ''' </summary>
    Sub NetCompilerEinstellen(ByVal ApplicationName As String, ByVal MainClassName As String, ByVal UserDLL As String, ByVal ConsolenMode As Boolean, ByVal chkIncludeDebugInfo As Boolean)
        If ApplicationName = "" Then
            MsgBox("Application-Name nicht angegeben !!!", MsgBoxStyle.Information, "Programm-Meldung")
            sperr = True
            Exit Sub
        End If
        If MainClassName = "" Then
            MsgBox("Classen-Name nicht angegeben !!!", MsgBoxStyle.Information, "Programm-Meldung")
            sperr = True
            Exit Sub
        End If
        sperr = False
        With cpParameters
            .GenerateExecutable = True
            .OutputAssembly = ApplicationName
            .MainClass = MainClassName
            .IncludeDebugInformation = chkIncludeDebugInfo
            If ConsolenMode = False Then
                ' UserDLL is appended directly after "System.dll", so it must start with its own
                ' separator. For example, ",My.dll" gives "/reference:System.dll,My.dll".
                .CompilerOptions = "/optimize /nologo /reference:System.dll" + UserDLL + " /target:winexe"
            Else
                .CompilerOptions = "/optimize /reference:System.dll" + UserDLL
            End If

            Dim TheAssembly As Assembly
            ' Makes every assembly loaded in the current AppDomain available to the compiled code.
            For Each TheAssembly In System.AppDomain.CurrentDomain.GetAssemblies()
                .ReferencedAssemblies.Add(TheAssembly.Location)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Returns True only when the compile produced no errors. An empty source or a set sperr flag
    ''' returns False. All compiler errors are shown together in one message box.
    ''' </summary>
    Function NetCompilerCompilen(ByVal SourceCode As String) As Boolean
        Dim icc As ICodeCompiler = cdp.CreateCompiler
        Dim cr As CompilerResults
        If SourceCode = "" Then
            MsgBox("Source-Code nicht angegeben !!!", MsgBoxStyle.Information, "Programm-Meldung")
            Return False
        End If
        If sperr = True Then Exit Function
        cr = icc.CompileAssemblyFromSource(cpParameters, SourceCode)
        If cr.Errors.Count > 0 Then
            Dim strErrors As String = "Kompilierung ist fehlgeschlagen" + vbCrLf
            Dim ce As CompilerError
            For Each ce In cr.Errors
                strErrors += vbCrLf + ce.ToString
            Next
            MessageBox.Show(strErrors, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            NetCompilerCompilen = True
        End If
    End Function

    ''' <summary>
    ''' File-based counterpart of NetCompilerCompilen. It reports errors the same way but returns
    ''' nothing.
    ''' </summary>
    Sub NetCompilerStarten(ByVal SourceDatei As String)
        Dim icc As ICodeCompiler = cdp.CreateCompiler
        Dim cr As CompilerResults
        If SourceDatei = "" Then
            MsgBox("Source-Datei nicht angegeben !!!", MsgBoxStyle.Information, "Programm-Meldung")
            Return
        End If
        If sperr = True Then Exit Sub
        cr = icc.CompileAssemblyFromFile(cpParameters, SourceDatei)
        If cr.Errors.Count > 0 Then
            Dim strErrors As String = "Kompilierung ist fehlgeschlagen" + vbCrLf
            Dim ce As CompilerError
            For Each ce In cr.Errors
                strErrors += vbCrLf + ce.ToString
            Next
            MessageBox.Show(strErrors, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Launches the built program by path. A start failure is caught and shown as a message instead
    ''' of being thrown.
    ''' </summary>
    Sub NetCompilerRun(ByVal ApplicationName As String)
        If ApplicationName = "" Then Exit Sub
        Dim psi As New ProcessStartInfo(ApplicationName)
        Try
            Process.Start(psi)
        Catch ex As Exception
            MsgBox("Programm kann nicht gestartet werden !!!", MsgBoxStyle.Information, "Programm-Meldung")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the file one character at a time until EOF using file number 1. An empty file returns
    ''' Nothing rather than "".
    ''' </summary>
    Function SpecialFileLoader(ByVal DateiName As String) As String

        Dim inEntry, Ergebnis As String
        FileOpen(1, DateiName, OpenMode.Input)
        While Not EOF(1)
            inEntry = InputString(1, 1)
            Ergebnis &= inEntry
        End While
        SpecialFileLoader = Ergebnis
        FileClose(1)
    End Function

    ''' <summary>
    ''' PrintLine adds a line terminator after SourceCode, and OpenMode.Output replaces any existing
    ''' file.
    ''' </summary>
    Sub SpecialFileSaver(ByVal DateiName As String, ByVal SourceCode As String)
        FileOpen(1, DateiName, OpenMode.Output)
        PrintLine(1, SourceCode)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' FileMode.Create overwrites the file. The text is written as ISO-8859-1, so characters
    ''' outside that set are not kept.
    ''' </summary>
    Sub StreamTextSchreiben(ByVal DateiName As String, ByVal DateiText As String)

        Dim MYENCODING As Encoding
        MYENCODING = Encoding.GetEncoding("iso-8859-1")
        Dim MYQUELLE As New FileStream(DateiName, FileMode.Create, FileAccess.Write)
        Dim SCHREIBER As New StreamWriter(MYQUELLE, MYENCODING)
        SCHREIBER.WriteLine(DateiText)
        SCHREIBER.Close()
        MYQUELLE.Close()
    End Sub
    ''' <summary>
    ''' Returns the whole file through the ByRef parameter, decoded as ISO-8859-1 to match
    ''' StreamTextSchreiben.
    ''' </summary>
    Sub StreamTextLesen(ByVal DateiName As String, ByRef DateiText As String)

        Dim MYENCODING As Encoding
        MYENCODING = Encoding.GetEncoding("iso-8859-1")
        Dim MYQUELLE As New FileStream(DateiName, FileMode.Open, FileAccess.Read)
        Dim LESER As New StreamReader(MYQUELLE, MYENCODING)
        DateiText = LESER.ReadToEnd()
        LESER.Close()
        MYQUELLE.Close()
    End Sub

End Class

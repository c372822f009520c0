' Shared helpers for reading the registry, loading a language word list, opening Explorer, finding
' icons, pulling a path out of a shortcut file and trimming the working set. Registry paths are
' full strings that start with a hive name. getvalue and openkey turn them into values or open
' keys. geticonfromextension chains both, going from an extension to its class key and then to a
' DefaultIcon string, which geticon splits and passes to ExtractIconEx. The members share no state
' that changes, so they can be called in any order.
Imports Microsoft.Win32

Public Module MD
    Public xd As String = vbNewLine
    ''' <summary>
    ''' Extension and class names are appended straight to this prefix, so it must end with a
    ''' backslash.
    ''' </summary>
    Private classes As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Classes\"
    Public Function getvalue(key As String, name As String, defaultvalue As Object) As Object
        ' The stored value is returned only when its runtime type name matches that of
        ' defaultvalue, so the default also sets the expected type. For example, a DWORD read as
        ' Int32 against a String default yields the default.
        Dim t = Registry.GetValue(key, name, defaultvalue)
        If Not t Is Nothing Then
            If t.GetType().Name = defaultvalue.GetType().Name Then Return t Else Return defaultvalue
        Else
            Return defaultvalue
        End If
    End Function
    Public ReadOnly Property language As String
        Get
            Return getvalue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "Language", "Việt Nam")
        End Get
    End Property
    Public Function strip(path As String) As String
        ' Text after the last separator, e.g. "C:\a\b.txt" gives "b.txt". With no separator the
        ' whole string comes back.
        Return IO.Path.GetFileName(path)
    End Function
    ''' <summary>
    ''' Opens Language\&lt;language&gt;.txt beside the executable and skips every line up to the
    ''' [GENERAL] header, matched case-insensitively, plus one more line. Each line after that loses
    ''' its first three characters. The loop stops only after adding the END line, so the array ends
    ''' with an empty string. A file without the header reaches end of file, where ReadLine returns
    ''' Nothing and ToUpper throws.
    ''' </summary>
    Public Function loadgeneralword(language As String) As String()
        Dim sl = New List(Of String)
        Dim sr = System.IO.File.OpenText(My.Application.Info.DirectoryPath & "\Language\" & language & ".txt")
        Do Until sr.ReadLine().ToUpper() = "[GENERAL]"
        Loop
        sr.ReadLine()
        Dim s As String
        Do
            s = sr.ReadLine()
            sl.Add(s.Substring(3))
        Loop Until s = "END"
        sr.Close()
        Return sl.ToArray
    End Function
    Public Sub browse(path As String)
        ' Explorer opens the containing folder with this item selected; the quotes keep paths with
        ' spaces whole.
        Shell("explorer.exe , /select , """ & path & """", AppWinStyle.MaximizedFocus)
    End Sub
    Public Function geticon(path As String) As Icon
        Dim pt As String
        Dim inx As Integer
        Dim large As Integer
        ' Splits at the last comma, so "shell32.dll,3" gives the file "shell32.dll" and index 3; a
        ' path with no comma uses index 0. A suffix that is not a number makes CInt throw.
        If path.Contains(",") Then
            pt = path.Substring(0, path.LastIndexOf(","))
            inx = CInt(path.Substring(path.LastIndexOf(",") + 1))
        Else
            pt = path
            inx = 0
        End If
        ' Asks for one large icon only; the handle stays 0 when nothing is extracted.
        EI(pt, inx, large, 0, 1)
        If large > 0 Then
            Return Icon.FromHandle(New IntPtr(large))
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Same parsing as the overload above, but returns dficon instead of Nothing when no icon is
    ''' found.
    ''' </summary>
    Public Function geticon(path As String, dficon As Icon) As Icon
        Dim pt As String
        Dim inx As Integer
        Dim large As Integer
        If path.Contains(",") Then
            pt = path.Substring(0, path.LastIndexOf(","))
            inx = CInt(path.Substring(path.LastIndexOf(",") + 1))
        Else
            pt = path
            inx = 0
        End If
        EI(pt, inx, large, 0, 1)
        If large > 0 Then
            Return Icon.FromHandle(New IntPtr(large))
        End If
        Return dficon
    End Function
    Public Declare Function EI Lib "shell32.dll" Alias "ExtractIconEx" (
        ByVal lpszFile As String,
        ByVal nIconIndex As Integer,
        ByRef phiconLarge As Integer,
        ByRef phiconSmall As Integer,
        ByVal nicons As Integer) As Integer
    ''' <summary>
    ''' The key must contain a backslash. Only these three hives are recognised, and the subkey
    ''' opens read-only.
    ''' </summary>
    Public Function openkey(key As String) As RegistryKey
        Dim i = key.IndexOf("\")
        Dim m = key.Substring(0, i)
        Dim rr = key.Substring(i + 1)
        If m = "HKEY_CURRENT_USER" Then
            Return Registry.CurrentUser.OpenSubKey(rr)
        ElseIf m = "HKEY_LOCAL_MACHINE" Then
            Return Registry.LocalMachine.OpenSubKey(rr)
        ElseIf m = "HKEY_USERS" Then
            Return Registry.Users.OpenSubKey(rr)
        End If
        Return Nothing
    End Function
    Public Function geticonfromextension(ext As String) As Icon
        ' The extension's default value names its class, and that class key's DefaultIcon default
        ' value holds the "file,index" string that geticon parses.
        Dim fk As String = getvalue(classes & ext, "", "")
        If fk.Length > 0 Then
            Dim rootk = openkey(classes & fk)
            If Not rootk Is Nothing Then
                Dim dficon = rootk.OpenSubKey("DefaultIcon")
                rootk.Close()
                If Not dficon Is Nothing Then
                    Dim nm As String = dficon.GetValue("", "")
                    dficon.Close()
                    Return MD.geticon(nm)
                End If
            End If
        End If
        Return Nothing
    End Function
    Public Function exist(ByVal file As String, ByVal a() As String) As Boolean
        For Each str As String In a
            ' Plain String equality, so the match is exact and case-sensitive.
            If str = file Then Return True
        Next
        Return False
    End Function
    'tìm chỗ bắt đầu
    Public Function getshortcut(file As String) As String
        ' Finds the first "DATA" followed by a zero byte and returns the ASCII text after it, up
        ' to the next zero byte. For example, ...DATA\0C:\x.exe\0 gives "C:\x.exe".
        Dim bytes() As Byte = System.IO.File.ReadAllBytes(file)
        Dim s As Integer
        Dim values(4) As Byte
        Dim count As Integer = bytes.Length
        Dim begin As Integer
        Dim ck As Boolean = True
        Dim d As String
        Dim at As Integer
        Dim ct As Integer
        Dim sc As String
        d = "DATA"
        For at = 0 To 3
            values(at) = Asc(d.Chars(at))
        Next
        values(4) = 0

        Try
            For i = 0 To count - 1
                ck = True
                If bytes(i) = values(0) Then
                    ' A partial match within the last four bytes indexes past the array, and the
                    ' Catch turns that into an empty result.
                    For j = 1 To 4
                        If bytes(i + j) <> values(j) Then ck = False
                    Next
                    If ck Then
                        begin = i
                        Exit For
                    End If
                End If
            Next
        Catch
            Return ""
        End Try
        ' A match at offset 0 leaves begin at 0, so it is handled like no match.
        If begin > 0 Then
            s = begin + 5
            For i = s To count - 1
                If bytes(i) = 0 Then
                    ct = i - 1
                    Exit For
                End If
            Next
            If ct > 0 Then
                sc = New String(System.Text.Encoding.ASCII.GetChars(bytes, s, ct - s + 1))
                ' ASCII decoding turns bytes above 127 into '?', so text containing it yields "".
                If sc.Contains("?") Then Return ""
                Return sc
            End If
        End If
        Return ""
    End Function
    Private Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" Alias "SetProcessWorkingSetSize" (ByVal procHandle As IntPtr, ByVal min As Integer, ByVal max As Integer) As Boolean

    Public Sub SetProcessWorkingSetSize()
        Try
            Dim p As Process = Process.GetCurrentProcess()
            ' Passing -1 for both limits asks Windows to trim as much of the working set as it
            ' can; any exception is swallowed.
            SetProcessWorkingSetSize(p.Handle, -1, -1)
        Catch
        End Try
    End Sub
End Module

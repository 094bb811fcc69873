Imports Microsoft.Win32
''' <summary>
''' Thin wrapper over the Visual Basic registry helpers SaveSetting, GetSetting and DeleteSetting.
''' Every entry goes under one fixed section string, so callers only choose the application name and
''' the key name.
''' </summary>
Class cUSERREG
    ''' <summary>
    ''' Stores Eintrag under key Bezeichnung. On Error Resume Next swallows any registry failure, so
    ''' the caller never learns whether the write succeeded.
    ''' </summary>
    Sub EintragReg(ByVal APP As String, ByVal Bezeichnung As String, ByVal Eintrag As String)
        On Error Resume Next

        SaveSetting(APP, "HKEY_CURRENT_USER'S", Bezeichnung, Eintrag)
    End Sub

    ''' <summary>
    ''' DeleteSetting with only the application name removes the whole application key. That wipes
    ''' both license entries ("Eman" and "Yek") at once.
    ''' </summary>
    Sub LöscheReg(ByVal APP As String)
        On Error Resume Next

        DeleteSetting(APP)
    End Sub
    ''' <summary>
    ''' Returns the stored string, or "" when the key or section is absent, because "" is passed as
    ''' GetSetting's default.
    ''' </summary>
    Function LeseReg(ByVal APP As String, ByVal Bezeichnung As String) As String
        On Error Resume Next

        LeseReg = GetSetting(APP, "HKEY_CURRENT_USER'S", Bezeichnung, "")
    End Function

End Class
''' <summary>
''' License and file-integrity checker. MakeLizenz stores an encoded name and key in the registry
''' and in an .ini file beside a given file. CheckLizenz later compares those two copies and their
''' character sums. CheckEXE and CheckDLL compare a file's name, length and byte sum with values
''' read from a sibling .bin file.
''' </summary>
Public Class cOTHERUSERREG

    ''' <summary>
    ''' Set only by ReadBinaryFile, from the .bin file, after subtracting TheAlgo.
    ''' </summary>
    Private FileSize As Integer
    Private CheckSume As Double
    ''' <summary>
    ''' Set only by ReadTextFile, from the decoded .ini lines, in this order.
    ''' </summary>
    Private LizenzName As String
    Private LizenzKey As String
    Private LizenzIdee As Integer
    Private LizenzNummer As Integer

    ''' <summary>
    ''' Offsets shared by encoding and decoding. The value used to write a file or registry entry
    ''' must still be set when it is read back, or the decoded data will not match.
    ''' </summary>
    Private TheMaske As Short
    Private TheAlgo As Short

    Private MYUSERREG As New cUSERREG

    ''' <summary>
    ''' Both offsets start at 4095. With that mask, TextEntcode adds 1256 + 4095 = 5351 to each
    ''' character code.
    ''' </summary>
    Public Sub New()
        Maske = 4095
        Algo = 4095
    End Sub

    ''' <summary>
    ''' The result is set to 0 before FileLen. If FileLen raises an error, Resume Next leaves that 0
    ''' as the result.
    ''' </summary>
    Private Function ReadFileLen(ByVal File As String) As Integer
        On Error Resume Next
        Dim Laeng As Integer
        ReadFileLen = 0

        Laeng = FileLen(File)
        ReadFileLen = Laeng
    End Function

    ''' <summary>
    ''' Adds up the file's byte values as a Double, so large files cannot overflow the sum. Used by
    ''' CheckEXE and CheckDLL to compare against the stored checksum.
    ''' </summary>
    Private Function ReadCheckSume(ByVal File As String) As Double
        On Error Resume Next
        Dim inYTES As Byte
        Dim Laeng As Integer
        Dim SUM As Double = 0

        Laeng = FileLen(File)

        ' Every file routine in this class uses file number 1, so they must run one after another.
        ' Each closes number 1 before returning.
        FileOpen(1, File, OpenMode.Binary, OpenAccess.Read)

        For I As Integer = 0 To Laeng
            FileGet(1, inYTES)
            SUM += inYTES
        Next
        Dim fldICT(0) As Integer
        fldICT(0) = 1
        FileClose(fldICT)

        ReadCheckSume = SUM
    End Function
    ''' <summary>
    ''' Sums the character codes of Text. For example, "Abc" gives 65 + 98 + 99 = 262. MakeLizenz
    ''' and CheckLizenz compare these sums with the stored Ide and Num values.
    ''' </summary>
    Private Function ReadTextSume(ByVal Text As String) As Integer
        Dim Summe, Länge As Integer
        Dim inByte As Byte
        Summe = 0

        Länge = Len(Text)
        For i As Integer = 1 To Länge
            inByte = Asc(Mid(Text, i, 1))
            Summe += inByte
        Next
        ReadTextSume = Summe
    End Function
    ''' <summary>
    ''' Turns each character into the decimal text of its code plus 1256 + TheMaske, and joins the
    ''' pieces with no separator. With the default mask, "A" (65) becomes "5416".
    ''' </summary>
    Private Function TextEntcode(ByVal Text As String) As String
        Dim inByte As Byte
        Dim inString, Ergebnis As String
        Dim i, inInt As Short
        Dim UseDrum As String

        ' TextDecode reads fixed four-digit groups. So 1256 + TheMaske + any character code must
        ' stay between 1000 and 9999 for a round trip to work.
        inInt = CInt(1256) + TheMaske
        UseDrum = Text
        Text = ""
        For i = 1 To Len(UseDrum)
            inString = ""
            inString = Mid(UseDrum, i, 1)
            Ergebnis = ""
            inByte = Asc(inString)
            Ergebnis = Str(inInt + inByte)
            TextEntcode = TextEntcode & Trim(Ergebnis)
        Next
    End Function

    ''' <summary>
    ''' Reverses TextEntcode. It takes the text four characters at a time, parses each group with
    ''' Val and subtracts the same offset. For example, "5416" becomes 5416 - 5351 = 65, which is
    ''' "A".
    ''' </summary>
    Private Function TextDecode(ByVal Text As String) As String
        Dim inByte As Byte
        Dim inInt As Short
        Dim inString, Ergebnis As String
        Dim i, j As Short

        Dim UseDrum As String

        j = 1
        UseDrum = Text
        Text = ""
        For i = 1 To Len(UseDrum) / 4
            inString = ""
            inString = Mid(UseDrum, j, 4)
            Ergebnis = ""
            inInt = Val(inString)
            inByte = inInt - (CInt(1256) + TheMaske)
            Ergebnis = Chr(inByte)

            TextDecode = TextDecode & Ergebnis
            j = j + 4
        Next
    End Function

    Property Algo() As Short
        Get
            Algo = TheAlgo
        End Get
        Set(ByVal Zahl As Short)
            TheAlgo = Zahl
        End Set
    End Property

    Property Maske() As Short
        Get
            Maske = TheMaske
        End Get
        Set(ByVal Zahl As Short)
            TheMaske = Zahl
        End Set
    End Property

    ''' <summary>
    ''' Writes each character's code as hex with no zero padding. For example, "A" becomes "41", but
    ''' a code below 16 gives a single digit.
    ''' </summary>
    Private Function ConvertToHexCode(ByVal Text As String) As String
        Dim inByte As Byte
        Dim inChar As Char
        Dim Ergebnis As String = ""
        Dim inString, inBereich As String
        Dim i As Integer

        inBereich = ""
        For i = 1 To Len(Text)
            inChar = Mid(Text, i, 1)
            inByte = Asc(inChar)
            inString = Hex(inByte)
            inBereich = inBereich & inString
        Next

        Ergebnis = inBereich
        ConvertToHexCode = Ergebnis
    End Function
    ''' <summary>
    ''' Reads the text two hex digits at a time. The round trip with ConvertToHexCode therefore
    ''' holds only when every character code was at least 16.
    ''' </summary>
    Private Function ConvertToTextCode(ByVal Text As String) As String
        Dim inByte As Byte
        Dim inChar As Char
        Dim Ergebnis As String = ""
        Dim inString, inBereich As String
        Dim i As Integer

        inBereich = ""
        For i = 1 To Len(Text) Step 2
            inString = Mid(Text, i, 2)
            inByte = Val("&H" & inString)
            inChar = Chr(inByte)
            inBereich = inBereich & inChar
        Next

        Ergebnis = inBereich
        ConvertToTextCode = Ergebnis

    End Function

    ''' <summary>
    ''' Writes four encoded lines in this order: name, key, Ide, Num. ReadTextFile reads them back
    ''' in the same order.
    ''' </summary>
    Private Sub WriteTextFile(ByVal File As String, ByVal Name As String, ByVal Key As String, ByVal Ide As Integer, ByVal Num As Integer)
        On Error Resume Next
        Dim inString As String

        ' Drops the last four characters of File and appends ".ini". For example,
        ' "C:\App\Prog.exe" becomes "C:\App\Prog.ini". This assumes a three-letter extension.
        FileOpen(1, Mid(File, 1, Len(File) - 4) & ".ini", OpenMode.Output)

        inString = TextEntcode(Name)
        PrintLine(1, inString)

        inString = TextEntcode(Key)
        PrintLine(1, inString)

        ' Str puts a leading space before a positive number, and that space is encoded too. Val
        ' ignores it again when the line is read back.
        inString = TextEntcode(Str(Ide))
        PrintLine(1, inString)

        inString = TextEntcode(Str(Num))
        PrintLine(1, inString)
        Dim fldict(0) As Integer
        fldict(0) = 1
        FileClose(fldict)
    End Sub
    ''' <summary>
    ''' Loads the four license fields from the .ini file beside File. Any read error is skipped,
    ''' leaving a field at its previous value.
    ''' </summary>
    Private Sub ReadTextFile(ByVal File As String)
        On Error Resume Next

        Dim inString As String

        FileOpen(1, Mid(File, 1, Len(File) - 4) & ".ini", OpenMode.Input)

        Input(1, inString)
        LizenzName = TextDecode(inString)

        Input(1, inString)
        LizenzKey = TextDecode(inString)

        Input(1, inString)
        LizenzIdee = Val(TextDecode(inString))

        Input(1, inString)
        LizenzNummer = Val(TextDecode(inString))

        Dim fldIC(0) As Integer
        fldIC(0) = 1
        FileClose(fldIC)
    End Sub
    ''' <summary>
    ''' Writes an 8-byte Double (sum + TheAlgo) and then a 4-byte Integer (length + TheAlgo). This
    ''' 12-byte layout is what CheckEXE and CheckDLL test with TrennBinLen.
    ''' </summary>
    Private Sub WriteBinaryFile(ByVal File As String, ByVal Laeng As Integer, ByVal Sum As Double)
        On Error Resume Next
        Dim TextBin As Double
        Dim TextInt As Integer

        FileOpen(1, Mid(File, 1, Len(File) - 4) & ".bin", OpenMode.Binary, OpenAccess.Write)

        TextBin = Sum + TheAlgo
        FilePut(1, TextBin)
        TextInt = Laeng + TheAlgo
        FilePut(1, TextInt)

        Dim fldICT(0) As Integer
        fldICT(0) = 1
        FileClose(fldICT)

    End Sub
    ''' <summary>
    ''' Reads the Double and the Integer back in the order WriteBinaryFile wrote them and removes
    ''' the TheAlgo offset. This fills the CheckSume and FileSize fields.
    ''' </summary>
    Private Sub ReadBinaryFile(ByVal File As String)
        On Error Resume Next

        Dim TextBin As Double

        FileOpen(1, Mid(File, 1, Len(File) - 4) & ".bin", OpenMode.Binary, OpenAccess.Read)


        FileGet(1, TextBin)
        CheckSume = TextBin - TheAlgo

        Dim TextInt As Integer
        FileGet(1, TextInt)
        FileSize = TextInt - TheAlgo

        Dim fldIC(0) As Integer
        fldIC(0) = 1
        FileClose(fldIC)

    End Sub
    ''' <summary>
    ''' Issues a license only when Ide equals the character sum of Name, Num equals the character
    ''' sum of Key, and the name sum is smaller than the key sum. For example, Name "Ab" gives 163
    ''' and Key "Zz" gives 212. So Ide = 163 and Num = 212 succeed.
    ''' </summary>
    Function MakeLizenz(ByVal APP As String, ByVal File As String, ByVal Name As String, ByVal Key As String, ByVal Ide As Integer, ByVal Num As Integer) As Boolean
        On Error Resume Next
        Dim UserName, UserKey As Integer
        Dim UserText As String
        Dim ON_U, ON_K As Boolean

        MakeLizenz = False
        UserName = ReadTextSume(Name)
        If UserName = Ide Then
            ON_U = True
        Else
            ON_U = False
        End If

        UserKey = ReadTextSume(Key)
        If UserKey = Num Then
            ON_K = True
        Else
            ON_K = False
        End If

        ' Both failure branches delete the registry entries and overwrite the .ini file with
        ' "Nothing" placeholders. Any earlier license is lost.
        If UserName < UserKey Then
            If ON_K = True And ON_U = True Then
                UserText = TextEntcode(Name)
                MYUSERREG.EintragReg(APP, "Eman", UserText)
                UserText = TextEntcode(Key)
                MYUSERREG.EintragReg(APP, "Yek", UserText)
                WriteTextFile(File, Name, Key, UserName, UserKey)
                MakeLizenz = True
            Else
                MYUSERREG.LöscheReg(APP)
                WriteTextFile(File, "Nothing", "Nothing", 0, 0)
                MakeLizenz = False
            End If
        Else
            MYUSERREG.LöscheReg(APP)
            WriteTextFile(File, "Nothing", "Nothing", 0, 0)
            MakeLizenz = False
        End If
    End Function

    ''' <summary>
    ''' Passes only when all of the following hold: the registry name and key match the .ini name
    ''' and key; LizenzIdee equals the character sum of both names; LizenzNummer equals the
    ''' character sum of both keys; and LizenzIdee is less than LizenzNummer.
    ''' </summary>
    Function CheckLizenz(ByVal APP As String, ByVal File As String) As Boolean
        On Error Resume Next

        CheckLizenz = False
        Dim Def_ON_N, Def_ON_K As Boolean

        ' Reads the copies that MakeLizenz stored under "Eman" and "Yek". A missing entry comes
        ' back as "".
        Dim EncodeName As String = MYUSERREG.LeseReg(APP, "Eman")
        Dim EncodeKey As String = MYUSERREG.LeseReg(APP, "Yek")

        Dim DecodeName As String = TextDecode(EncodeName)
        Dim DecodeKey As String = TextDecode(EncodeKey)

        ReadTextFile(File)

        If LizenzName = DecodeName Then
            Def_ON_N = True
        Else
            Def_ON_N = False
            CheckLizenz = False
        End If

        If LizenzKey = DecodeKey Then
            Def_ON_K = True
        Else
            Def_ON_K = False
            CheckLizenz = False
        End If
        Dim UserNamen, LokalNamen As Integer
        UserNamen = ReadTextSume(DecodeName)
        LokalNamen = ReadTextSume(LizenzName)

        Dim UserSchlüssel, LokalSchlüssel As Integer
        Dim Def_ON_Idee As Boolean
        ' The stored Ide must agree with the sum of the registry name and with the sum of the .ini
        ' name. This ties the two copies together.
        If LizenzIdee = UserNamen And LizenzIdee = LokalNamen Then
            Def_ON_Idee = True
        Else
            Def_ON_Idee = False
            CheckLizenz = False
        End If

        UserSchlüssel = ReadTextSume(DecodeKey)
        LokalSchlüssel = ReadTextSume(LizenzKey)
        Dim Def_ON_Num As Boolean
        If LizenzNummer = UserSchlüssel And LizenzNummer = LokalSchlüssel Then
            Def_ON_Num = True
        Else
            Def_ON_Num = False
            CheckLizenz = False
        End If

        ' Mirrors the ordering rule of MakeLizenz. Both branches that return False here also clear
        ' the registry and reset the .ini file.
        If LizenzIdee < LizenzNummer Then
            If Def_ON_N And Def_ON_K And Def_ON_Idee And Def_ON_Num Then
                CheckLizenz = True
            Else
                MYUSERREG.LöscheReg(APP)
                WriteTextFile(File, "Nothing", "Nothing", 0, 0)
                CheckLizenz = False
            End If
        Else
            MYUSERREG.LöscheReg(APP)
            WriteTextFile(File, "Nothing", "Nothing", 0, 0)
            CheckLizenz = False
        End If
    End Function
    ''' <summary>
    ''' All four flags must be true, and the final condition must also hold, for the result to be
    ''' True. The name check compares only the part after the last backslash with ExecuteName.
    ''' </summary>
    Function CheckEXE(ByVal FileName As String, ByVal ExecuteName As String, ByVal FileSize As Integer) As Boolean
        CheckEXE = False
        Dim Def_ON_EX, Def_ON_FS, Def_ON_CS, Def_ON_Suc As Boolean
        Dim NameEX As String = TrennePathName(FileName)

        If NameEX = ExecuteName Then
            Def_ON_EX = True
        Else
            Def_ON_EX = False
            CheckEXE = False
        End If

        Dim LenEX As Integer = ReadFileLen(FileName)
        If LenEX = FileSize Then
            Def_ON_FS = True
        Else
            Def_ON_FS = False
            CheckEXE = False
        End If

        ' Loads CheckSume from the .bin file, which must sit beside FileName with the same base
        ' name.
        ReadBinaryFile(FileName)
        If FileSize = LenEX Then
            Def_ON_Suc = True
        Else
            Def_ON_Suc = False
            CheckEXE = False
        End If
        Dim CheckEX As Double = ReadCheckSume(FileName)
        If CheckSume = CheckEX Then
            Def_ON_CS = True
        Else
            Def_ON_CS = False
            CheckEXE = False
        End If

        ' Also requires a positive computed byte sum and a .bin file of exactly 12 bytes, the size
        ' WriteBinaryFile produces.
        If CheckEX > 0 And CheckSume = CheckEX And TrennBinLen(FileName) = 12 Then
            If Def_ON_EX And Def_ON_FS And Def_ON_Suc And Def_ON_CS Then
                CheckEXE = True
            Else
                CheckEXE = False
            End If
        Else
            CheckEXE = False
        End If

    End Function

    ''' <summary>
    ''' Same steps and conditions as CheckEXE, with LiberrayName as the expected file name.
    ''' </summary>
    Function CheckDLL(ByVal FileName As String, ByVal LiberrayName As String, ByVal FileSize As Integer) As Boolean
        CheckDLL = False
        Dim Def_ON_EX, Def_ON_FS, Def_ON_CS, Def_ON_Suc As Boolean
        Dim NameEX As String = TrennePathName(FileName)

        If NameEX = LiberrayName Then
            Def_ON_EX = True
        Else
            Def_ON_EX = False
            CheckDLL = False
        End If

        Dim LenEX As Integer = ReadFileLen(FileName)
        If LenEX = FileSize Then
            Def_ON_FS = True
        Else
            Def_ON_FS = False
            CheckDLL = False
        End If

        ReadBinaryFile(FileName)
        If FileSize = LenEX Then
            Def_ON_Suc = True
        Else
            Def_ON_Suc = False
            CheckDLL = False
        End If
        Dim CheckEX As Double = ReadCheckSume(FileName)
        If CheckSume = CheckEX Then
            Def_ON_CS = True
        Else
            Def_ON_CS = False
            CheckDLL = False
        End If

        If CheckEX > 0 And CheckSume = CheckEX And TrennBinLen(FileName) = 12 Then
            If Def_ON_EX And Def_ON_FS And Def_ON_Suc And Def_ON_CS Then
                CheckDLL = True
            Else
                CheckDLL = False
            End If
        Else
            CheckDLL = False
        End If

    End Function

    ''' <summary>
    ''' Returns the byte length of the ".bin" file beside File. There is no error handler here, so a
    ''' missing file raises an exception in the caller.
    ''' </summary>
    Private Function TrennBinLen(ByVal File As String) As Integer
        Dim BinName As String
        Dim BinLen As Integer = 0

        BinName = Mid(File, 1, Len(File) - 4)
        BinLen = FileLen(BinName & ".bin")

        TrennBinLen = BinLen
    End Function

    ''' <summary>
    ''' Scans backwards from the end for the last backslash and returns the text after it. For
    ''' example, "C:\a\Prog.exe" (13 characters, backslash at 5) starts at 6 and returns 8
    ''' characters, "Prog.exe".
    ''' </summary>
    Private Function TrennePathName(ByVal File As String) As String
        Dim InChar As String
        Dim CharLoop As Integer

        Dim AnzTextLen As Integer = Len(File)
        Dim Anfang As Integer = 1
        CharLoop = AnzTextLen

        For i As Integer = 1 To AnzTextLen
            InChar = Mid(File, CharLoop, 1)
            If InChar = "\" Then
                Anfang = CharLoop + 1
                Exit For
            End If
            CharLoop = CharLoop - 1
        Next
        ' If no backslash is found, CharLoop ends at 0 and Anfang stays at 1. The whole string is
        ' then returned.
        InChar = Mid(File, Anfang, AnzTextLen - CharLoop)

        TrennePathName = InChar
    End Function


End Class

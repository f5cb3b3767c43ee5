Imports System.Text
Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "PC認証"

    ''' <summary>
    ''' Set only by PassWordCheckRegistry, and only when its decoded string splits into exactly
    ''' three comma-separated fields; on any other path it keeps whatever value it held before.
    ''' </summary>
    Dim KEY002 As String

    ''' <summary>
    ''' Fills the ten KEY_ entries with fixed strings, then, if the file named by SAVEINI exists,
    ''' joins all its lines into one string, splits that on commas, and copies field 14 into KEY001
    ''' only when the file has exactly 9 lines and 17 fields; a missing file or any other shape
    ''' leaves KEY001 unchanged.
    ''' </summary>
    Private Sub PassWordCheck()
        '   -----------------------------------
        '   PC認証
        '   -----------------------------------
        KEY_(0) = "RA-XXXXX-XXXX0"
        ' KEY_ must be declared with an upper bound of at least 9 for these assignments to stay in
        ' range.
        KEY_(1) = "RA-XXXXX-XXXX1"
        KEY_(2) = "RA-XXXXX-XXXX2"
        KEY_(3) = "RA-XXXXX-XXXX3"
        KEY_(4) = "RA-XXXXX-XXXX4"
        KEY_(5) = "RA-XXXXX-XXXX5"
        KEY_(6) = "RA-XXXXX-XXXX6"
        KEY_(7) = "RA-XXXXX-XXXX7"
        KEY_(8) = "RA-XXXXX-XXXX8"
        KEY_(9) = "RA-XXXXX-XXXX9"

        Dim I1, I4, SEARCH As Integer
        ' SEARCH counts the lines read, so the shape test below can require exactly 9 lines.
        SEARCH = 0

        ' Dir$ returns an empty string when no file matches, so a missing file skips the whole
        ' read.
        If Dir$(SAVEINI) <> "" Then
            Dim fReader As StreamReader
            ' Encoding.Default is the system's ANSI code page on .NET Framework, so the file is
            ' expected in that encoding rather than UTF-8.
            fReader = New StreamReader(SAVEINI, Encoding.Default)     '注１：System.Text.Encodingクラスのスコープ解決の省略。
            Dim INIFILE() As String
            Dim HIKISU As String = ""

            ' Peek returns -1 at end of stream; lines are joined with no separator, so a field
            ' split across a line break merges unless a comma ends the line, e.g. lines "a,b" and
            ' "c" become "a,bc".
            Do While fReader.Peek <> -1
                HIKISU = HIKISU & fReader.ReadLine
                SEARCH = SEARCH + 1
            Loop

            ' UBound is the field count minus one, so I4 = 16 means 17 fields and index 14 is the
            ' fifteenth.
            INIFILE = HIKISU.Split(CChar(","))
            I4 = UBound(INIFILE)

            If SEARCH = 9 And I4 = 16 Then
                KEY001 = INIFILE(14)
            End If

            fReader.Close()
        End If

    End Sub

    ''' <summary>
    ''' Reads the binary value "Key" from the read-only subkey, turns each two-byte pair into hex
    ''' text, maps it through the lookup table to one character, and prepends it, so the decoded
    ''' text runs in reverse byte-pair order; if the result has exactly three comma-separated
    ''' fields, the middle one goes to KEY002. A missing subkey or value exits silently.
    ''' </summary>
    Private Sub PassWordCheckRegistry()
        '------------------------------
        ' ﾚｼﾞｽﾄﾘ内 PC認証読込処理
        '------------------------------
        Const ArraySize As Integer = 2000

        '   -----------------------------------
        '   PC認証
        '   -----------------------------------
        Dim Key(ArraySize) As String
        ' Key has upper bound 2000 and is indexed by the byte offset, so only values of at most
        ' 2002 bytes keep COUNT_ in range.
        Dim Dim00(ArraySize) As String
        Dim COUNT_ As Integer
        Dim RegNum As Integer
        Dim data() As Byte
        Dim INIFILE() As String
        Dim I4 As Integer
        Dim HIKISU As String = ""

        Dim myKey As Microsoft.Win32.RegistryKey
        ' OpenSubKey returns Nothing when the subkey does not exist; False opens it read-only.
        myKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey _
            ("Software\SampleVendor\Rasen", False)       '読み込み専用

        If myKey Is Nothing Then
            Exit Sub
        Else
            ' 値の一覧を取得する
            data = CType(myKey.GetValue("Key"), Byte())  '通過バッファ
            ' GetValue returns Nothing when the value is absent; a value that is not binary would
            ' fail the CType cast instead.
            If data Is Nothing Then
                Exit Sub
            End If
            ' RegNum is the offset of the last full pair: 6 bytes give offsets 0, 2, 4, while 5
            ' bytes give 0, 2 and the odd trailing byte is ignored; 0 or 1 bytes run no
            ' iterations.
            RegNum = data.Length - 2

            ' Regからの復号化処理
            For COUNT_ = 0 To RegNum Step 2
                Dim COUNT1 As Integer = COUNT_ + 1
                ' Hex writes uppercase with no leading zero, so a byte below 16 yields one digit
                ' and the pair text can be shorter than the four-character table entries.
                Key(COUNT_) = Hex(data.GetValue(COUNT_)) & Hex(data.GetValue(COUNT1))
                ' A pair with no matching case keeps its hex text and is added to HIKISU as
                ' several characters.
                Select Case Key(COUNT_)
                    Case "23F7" : Key(COUNT_) = "A"
                    Case "A86F" : Key(COUNT_) = "B"
                    Case "E75D" : Key(COUNT_) = "C"
                    Case "4E65" : Key(COUNT_) = "D"
                    Case "A6E0" : Key(COUNT_) = "E"
                    Case "B2EA" : Key(COUNT_) = "F"
                    Case "25C3" : Key(COUNT_) = "G"
                    Case "32AE" : Key(COUNT_) = "H"
                    Case "3514" : Key(COUNT_) = "I"
                    Case "EF45" : Key(COUNT_) = "J"
                    Case "D862" : Key(COUNT_) = "K"
                    Case "6F56" : Key(COUNT_) = "L"
                    Case "DADA" : Key(COUNT_) = "M"
                    Case "8684" : Key(COUNT_) = "N"
                    Case "3E83" : Key(COUNT_) = "O"
                    Case "BBEB" : Key(COUNT_) = "P"
                    Case "EA73" : Key(COUNT_) = "Q"
                    Case "A0EB" : Key(COUNT_) = "R"
                    Case "FA65" : Key(COUNT_) = "S"
                    Case "32EA" : Key(COUNT_) = "T"
                    Case "E654" : Key(COUNT_) = "U"
                    Case "DFBD" : Key(COUNT_) = "V"
                    Case "486F" : Key(COUNT_) = "W"
                    Case "AE46" : Key(COUNT_) = "X"
                    Case "4EA6" : Key(COUNT_) = "Y"
                    Case "A646" : Key(COUNT_) = "Z"
                    Case "1866" : Key(COUNT_) = "a"
                    Case "A690" : Key(COUNT_) = "b"
                    Case "E08F" : Key(COUNT_) = "c"
                    Case "B650" : Key(COUNT_) = "d"
                    Case "20E0" : Key(COUNT_) = "e"
                    Case "F53A" : Key(COUNT_) = "f"
                    Case "AB53" : Key(COUNT_) = "g"
                    Case "A253" : Key(COUNT_) = "h"
                    Case "4387" : Key(COUNT_) = "i"
                    Case "EE98" : Key(COUNT_) = "j"
                    Case "3AB0" : Key(COUNT_) = "k"
                    Case "64B0" : Key(COUNT_) = "l"
                    Case "6C70" : Key(COUNT_) = "m"
                    Case "49AA" : Key(COUNT_) = "n"
                    Case "4A30" : Key(COUNT_) = "o"
                    Case "484C" : Key(COUNT_) = "p"
                    Case "486C" : Key(COUNT_) = "q"
                    Case "1874" : Key(COUNT_) = "r"
                    Case "4794" : Key(COUNT_) = "s"
                    Case "E328" : Key(COUNT_) = "t"
                    Case "A084" : Key(COUNT_) = "u"
                    Case "387A" : Key(COUNT_) = "v"
                    Case "B763" : Key(COUNT_) = "w"
                    Case "C387" : Key(COUNT_) = "x"
                    Case "4870" : Key(COUNT_) = "y"
                    Case "A387" : Key(COUNT_) = "z"
                    Case "7689" : Key(COUNT_) = "0"
                    Case "398B" : Key(COUNT_) = "1"
                    Case "9B38" : Key(COUNT_) = "2"
                    Case "D890" : Key(COUNT_) = "3"
                    Case "94B4" : Key(COUNT_) = "4"
                    Case "CFD4" : Key(COUNT_) = "5"
                    Case "DF98" : Key(COUNT_) = "6"
                    Case "36FC" : Key(COUNT_) = "7"
                    Case "BF30" : Key(COUNT_) = "8"
                    Case "CE78" : Key(COUNT_) = "9"
                    Case "FFDD" : Key(COUNT_) = "-"
                    Case "DDFF" : Key(COUNT_) = ","
                End Select
                ' Prepending reverses order: pairs P0, P1, P2 decode to c2 c1 c0.
                HIKISU = Key(COUNT_) & HIKISU
            Next COUNT_

            myKey.Close()
            ReDim INIFILE(10), Dim00(10)

            INIFILE = HIKISU.Split(CChar(","))
            I4 = UBound(INIFILE)
            ' Example: decoded text "x,y,z" gives I4 = 2 and KEY002 = "y"; two or four fields
            ' leave KEY002 untouched.
            If I4 = 2 Then
                KEY002 = INIFILE(1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the class-level ErrorNo000 flag before warning, so callers can test it, then closes the
    ''' form, which ends the application when this is the main form.
    ''' </summary>
    Private Sub Error_000()
        ErrorNo000 = True
        Dim msg(0 To 1) As String
        msg(1) = Format$("起動設定 ファイル") & ControlChars.CrLf
        msg(1) = msg(1) & Format$("読込エラー Error:000") & ControlChars.CrLf
        MsgBox(msg(1), MsgBoxStyle.Exclamation, "注意")
        ' システムをシャットダウンする
        Me.Close()
        Exit Sub
    End Sub

#End Region

#Region "動作期限"

    ''' <summary>
    ''' The start and end dates parsed from the registry by LoadingDateCheck; the end date is also
    ''' copied to EndDate.
    ''' </summary>
    Dim DateTimeStrZ01, DateTimeStrZ02 As Date
    ''' <summary>
    ''' Set True on either failure path of LoadingDateCheck and never reset there.
    ''' </summary>
    Dim LoadingError As Boolean

    ''' <summary>
    ''' Reads the binary value "RasenKey" and decodes it with the same pair table as
    ''' PassWordCheckRegistry, but appends, so character order follows byte order. It then takes the
    ''' characters at 24 fixed positions and deals them in turn into Word, Word1 and Word2,
    ''' requiring digits in the first two. Word and Word1 are read as year, month and day; the
    ''' latter sets EndDate, and Word2 becomes UserID after "RA-".
    ''' </summary>
    Private Sub LoadingDateCheck()
        '------------------------------
        ' ﾚｼﾞｽﾄﾘ☆内 初期設定読込処理
        '------------------------------
        Const ArraySize As Integer = 8000
        Dim msg(0 To 10) As String
        '   -----------------------------------
        '   ☆設定
        '   -----------------------------------
        Dim KEY(ArraySize) As String
        Dim Dim00() As String
        Dim Dim01(ArraySize) As String
        Dim Word As String
        Dim Word1 As String
        Dim Word2 As String
        Dim COUNT_ As Integer
        Dim RegNum As Integer
        Dim data() As Byte
        Dim INIFILE() As String
        Dim HIKISU As String = ""
        Dim myKey As Microsoft.Win32.RegistryKey

        myKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey _
            ("Software\SampleVendor\Rasen", False)       '読み込み専用

        If myKey Is Nothing Then '存在しない場合
        Else
            data = CType(myKey.GetValue("RasenKey"), Byte())    '通過バッファ
            If data Is Nothing Then
                GoTo Error_002
            End If
            RegNum = data.Length - 2

            ' Regからの復号化処理
            For COUNT_ = 0 To RegNum Step 2
                Dim COUNT1 As Integer = COUNT_ + 1
                KEY(COUNT_) = Hex(data.GetValue(COUNT_)) & Hex(data.GetValue(COUNT1))
                ' KEY and Key name the same array, since Visual Basic identifiers ignore case.
                Select Case Key(COUNT_)
                    Case "23F7" : Key(COUNT_) = "A"
                    Case "A86F" : Key(COUNT_) = "B"
                    Case "E75D" : Key(COUNT_) = "C"
                    Case "4E65" : Key(COUNT_) = "D"
                    Case "A6E0" : Key(COUNT_) = "E"
                    Case "B2EA" : Key(COUNT_) = "F"
                    Case "25C3" : Key(COUNT_) = "G"
                    Case "32AE" : Key(COUNT_) = "H"
                    Case "3514" : Key(COUNT_) = "I"
                    Case "EF45" : Key(COUNT_) = "J"
                    Case "D862" : Key(COUNT_) = "K"
                    Case "6F56" : Key(COUNT_) = "L"
                    Case "DADA" : Key(COUNT_) = "M"
                    Case "8684" : Key(COUNT_) = "N"
                    Case "3E83" : Key(COUNT_) = "O"
                    Case "BBEB" : Key(COUNT_) = "P"
                    Case "EA73" : Key(COUNT_) = "Q"
                    Case "A0EB" : Key(COUNT_) = "R"
                    Case "FA65" : Key(COUNT_) = "S"
                    Case "32EA" : Key(COUNT_) = "T"
                    Case "E654" : Key(COUNT_) = "U"
                    Case "DFBD" : Key(COUNT_) = "V"
                    Case "486F" : Key(COUNT_) = "W"
                    Case "AE46" : Key(COUNT_) = "X"
                    Case "4EA6" : Key(COUNT_) = "Y"
                    Case "A646" : Key(COUNT_) = "Z"
                    Case "1866" : Key(COUNT_) = "a"
                    Case "A690" : Key(COUNT_) = "b"
                    Case "E08F" : Key(COUNT_) = "c"
                    Case "B650" : Key(COUNT_) = "d"
                    Case "20E0" : Key(COUNT_) = "e"
                    Case "F53A" : Key(COUNT_) = "f"
                    Case "AB53" : Key(COUNT_) = "g"
                    Case "A253" : Key(COUNT_) = "h"
                    Case "4387" : Key(COUNT_) = "i"
                    Case "EE98" : Key(COUNT_) = "j"
                    Case "3AB0" : Key(COUNT_) = "k"
                    Case "64B0" : Key(COUNT_) = "l"
                    Case "6C70" : Key(COUNT_) = "m"
                    Case "49AA" : Key(COUNT_) = "n"
                    Case "4A30" : Key(COUNT_) = "o"
                    Case "484C" : Key(COUNT_) = "p"
                    Case "486C" : Key(COUNT_) = "q"
                    Case "1874" : Key(COUNT_) = "r"
                    Case "4794" : Key(COUNT_) = "s"
                    Case "E328" : Key(COUNT_) = "t"
                    Case "A084" : Key(COUNT_) = "u"
                    Case "387A" : Key(COUNT_) = "v"
                    Case "B763" : Key(COUNT_) = "w"
                    Case "C387" : Key(COUNT_) = "x"
                    Case "4870" : Key(COUNT_) = "y"
                    Case "A387" : Key(COUNT_) = "z"
                    Case "7689" : Key(COUNT_) = "0"
                    Case "398B" : Key(COUNT_) = "1"
                    Case "9B38" : Key(COUNT_) = "2"
                    Case "D890" : Key(COUNT_) = "3"
                    Case "94B4" : Key(COUNT_) = "4"
                    Case "CFD4" : Key(COUNT_) = "5"
                    Case "DF98" : Key(COUNT_) = "6"
                    Case "36FC" : Key(COUNT_) = "7"
                    Case "BF30" : Key(COUNT_) = "8"
                    Case "CE78" : Key(COUNT_) = "9"
                    Case "FFDD" : Key(COUNT_) = "-"
                    Case "DDFF" : Key(COUNT_) = ","
                End Select
                HIKISU = HIKISU & Key(COUNT_)
            Next COUNT_
            myKey.Close()

            ' INIFILE holds one decoded character per slot, so its bound of 8000 limits the
            ' decoded string to 8001 characters; Dim00 needs slots 0 to 23.
            ReDim INIFILE(ArraySize), Dim01(ArraySize), Dim00(100)
            Word = ""
            Word1 = ""
            Word2 = ""

            '値セット
            Dim STRLEN04 As Integer = HIKISU.Length - 1
            ' Positions index characters of the decoded string, not byte pairs, so an unmatched
            ' pair that stays as hex text shifts every later position.
            For COUNT_ = 0 To STRLEN04
                INIFILE(COUNT_) = HIKISU.Substring(COUNT_, 1)
            Next COUNT_

            ' A string too short to reach a position leaves that slot Nothing, which matches no
            ' digit case, so a checked slot sends control to Error_002.
            Dim00(0) = INIFILE(128)
            Dim00(1) = INIFILE(256)
            Dim00(2) = INIFILE(336)
            Dim00(3) = INIFILE(409)
            Dim00(4) = INIFILE(562)
            Dim00(5) = INIFILE(645)
            Dim00(6) = INIFILE(734)
            Dim00(7) = INIFILE(863)
            Dim00(8) = INIFILE(948)
            Dim00(9) = INIFILE(1096)
            Dim00(10) = INIFILE(1137)
            Dim00(11) = INIFILE(1289)
            Dim00(12) = INIFILE(1385)
            Dim00(13) = INIFILE(1423)
            Dim00(14) = INIFILE(1598)
            Dim00(15) = INIFILE(1678)
            Dim00(16) = INIFILE(1756)
            Dim00(17) = INIFILE(1823)
            Dim00(18) = INIFILE(1947)
            Dim00(19) = INIFILE(2089)
            Dim00(20) = INIFILE(2123)
            Dim00(21) = INIFILE(2278)
            Dim00(22) = INIFILE(2393)
            Dim00(23) = INIFILE(2468)
            ' The two increments inside plus Next advance COUNT_ by 3, so the loop runs 8 times:
            ' slots 0, 3, ..., 21 go to Word, 1, 4, ..., 22 to Word1, and 2, 5, ..., 23 to Word2,
            ' giving eight characters each.
            For COUNT_ = 0 To 23
                Word = Word & Dim00(COUNT_)
                Select Case Dim00(COUNT_)

                    Case "0" : GoTo Jump1
                    Case "1" : GoTo Jump1
                    Case "2" : GoTo Jump1
                    Case "3" : GoTo Jump1
                    Case "4" : GoTo Jump1
                    Case "5" : GoTo Jump1
                    Case "6" : GoTo Jump1
                    Case "7" : GoTo Jump1
                    Case "8" : GoTo Jump1
                    Case "9" : GoTo Jump1
                    Case Else : GoTo Error_002
                End Select
Jump1:
                COUNT_ = COUNT_ + 1
                Word1 = Word1 & Dim00(COUNT_)
                Select Case Dim00(COUNT_)
                    Case "0" : GoTo Jump3
                    Case "1" : GoTo Jump3
                    Case "2" : GoTo Jump3
                    Case "3" : GoTo Jump3
                    Case "4" : GoTo Jump3
                    Case "5" : GoTo Jump3
                    Case "6" : GoTo Jump3
                    Case "7" : GoTo Jump3
                    Case "8" : GoTo Jump3
                    Case "9" : GoTo Jump3
                    Case Else : GoTo Error_002
                End Select
' Word2 characters are appended without a digit check, and a missing slot simply adds nothing.
Jump3:
                COUNT_ = COUNT_ + 1
                Word2 = Word2 & Dim00(COUNT_)
            Next COUNT_

            ' 日付と時間を表す文字列から Date オブジェクトを作成します
            DateTimeStrZ01 = CDate(Word.Substring(0, 4) & "/" & _
                                Word.Substring(4, 2) & "/" & Word.Substring(6, 2))
            ' The digit test does not ensure a valid calendar date; CDate parses "YYYY/MM/DD" with
            ' the current culture and throws on a month such as 13, which is not caught here.
            DateTimeStrZ02 = CDate(Word1.Substring(0, 4) & "/" & _
                                    Word1.Substring(4, 2) & "/" & Word1.Substring(6, 2))
            EndDate = DateTimeStrZ02
            UserID = "RA-" & Word2
            Exit Sub

        End If

        ' Reached only when the subkey is missing, because the empty Then branch falls through to
        ' here.
        LoadingError = True
        msg(1) = Format$("起動設定ファイル読込エラー Error:001.01") & ControlChars.CrLf & ControlChars.CrLf
        msg(1) = msg(1) & Format$("インストールが正常に終了しなかった可能性があります。") & ControlChars.CrLf
        msg(1) = msg(1) & Format$("再インストールを行ってください。") & ControlChars.CrLf
        MsgBox(msg(1), MsgBoxStyle.Exclamation, "注意")
        Exit Sub
' Reached when the "RasenKey" value is absent or a Word or Word1 slot is not a digit.
Error_002:
        LoadingError = True
        msg(3) = Format$("レジストリ起動設定読込エラー Error:666.01") & ControlChars.CrLf & ControlChars.CrLf
        msg(3) = msg(3) & Format$("インストールが正常に終了しなかった可能性、および") & ControlChars.CrLf
        msg(3) = msg(3) & Format$("レジストリ内の起動設定が削除された可能性があります。") & ControlChars.CrLf
        msg(3) = msg(3) & Format$("再インストールを行ってください。") & ControlChars.CrLf
        MsgBox(msg(3), MsgBoxStyle.Exclamation, "注意")
        Exit Sub
    End Sub

#End Region
End Class

' Starts the main form of a logarithmic-spiral earth-pressure calculator. It decodes two
' eight-digit dates from a registry key and two from a text file in the system folder, sets the
' form's captions and save-slot paths, and restores the previous session from a settings file.
' Each date is coded as byte pairs or four-character hex groups, and each pair or group is mapped
' through a fixed ten-entry table to one digit. Each failed check sets LoadingError and shows a
' warning box before returning. LoadingA reads the settings file and then calls QLoading or
' Loading, which fill SlotValues or the text boxes, input variables and result arrays before
' DataGridLoad runs.
Imports Microsoft.Win32.Registry
Imports System.IO
Imports System.Threading
Imports Microsoft.VisualBasic
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared in LoadingA after SaveN runs: "DataSave" selects QLoading, empty gives a warning,
    ''' and anything else selects Loading. Form1Load resets it to empty.
    ''' </summary>
    Private Save01 As String
    ''' <summary>
    ''' Thirty save-slot paths, filled by Form1Load so that index i points to ssv.s(i+1) in the Save
    ''' folder.
    ''' </summary>
    Private save_(29) As String
    ''' <summary>
    ''' This pair is built by LoadingDateCheckALPHA from the system-folder file. It keeps the Date
    ''' default when that check fails.
    ''' </summary>
    Private DateTimeStrZ03 As Date
    Private DateTimeStrZ04 As Date
    ''' <summary>
    ''' This pair is built by RegisrtyDate from the registry values Key01 and Key02. It is set only
    ''' after both values decode to exactly eight digits.
    ''' </summary>
    Private DateTimeStrZ05 As Date
    Private DateTimeStrZ06 As Date
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents TextBox001 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox002 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox003 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox004 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox005 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox006 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox007 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox008 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox009 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox010 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox011 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox012 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox013 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox014 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox015 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox016 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox017 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
#Region "レジストリ内のユニバーサル起動または日付の読込"

    ''' <summary>
    ''' Decodes Key01 into DateTimeStrZ05 and Key02 into DateTimeStrZ06. A missing key or value, or
    ''' a decoded result that is not exactly eight digits, sets LoadingError, shows an Error:001.0x
    ''' or 666.0x message and returns with both dates untouched.
    ''' </summary>
    Private Sub RegisrtyDate()

        Dim aa As Byte() 'Byte型の配列
        Dim bb As Byte() 'Byte型の配列
        Const OP666 As Integer = 5
        Dim dd As String
        Dim ff() As String
        Dim gg As Integer
        Dim hh As Integer
        Dim ii As Integer
        Dim jj As Integer
        Dim kk As Integer
        Dim oo As Integer
        Dim pp As Integer
        Dim qq As Integer
        Dim ll As Microsoft.Win32.RegistryKey
        Dim KeyReaDa(2000) As String
        Dim jjj As String
        Dim jjjbin(2000) As String
        Dim mm() As String
        Dim nn() As String

        ' ff only holds message text; slots 1, 2 and 5 carry the different failures.
        ff = New String(10) {}
        jj = 1
        kk = 2
        dd = ""
        jjj = ""
        ' The second argument False opens the key read-only; Nothing means the key is absent.
        ll = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
            "Software\SampleWorks\Rasen", False) '(書き込み可能かどうかはわすれた)
        If ll Is Nothing Then
            LoadingError = True
            ff(jj) = Format("レジストリ起動設定読込エラー Error:001.03", "") + vbCrLf + vbCrLf
            ff(jj) = ff(jj) + Format("インストールが正常に終了しなかった可能性、および", "") + vbCrLf
            ff(jj) = ff(jj) + Format("レジストリ内の起動設定が削除された可能性があります。", "") + vbCrLf
            ff(jj) = ff(jj) + Format("再インストールを行ってください。", "") + vbCrLf
            MsgBox(ff(jj), MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If
        ' Key01 is read as binary data; Nothing means the value is missing.
        aa = ll.GetValue("Key01")
        If aa Is Nothing Then
            LoadingError = True
            ff(kk) = Format("レジストリ起動設定読込エラー Error:001.04", "") + vbCrLf + vbCrLf
            ff(kk) = ff(kk) + Format("インストールが正常に終了しなかった可能性、および", "") + vbCrLf
            ff(kk) = ff(kk) + Format("レジストリ内の起動設定が削除された可能性があります。", "") + vbCrLf
            ff(kk) = ff(kk) + Format("再インストールを行ってください。", "") + vbCrLf
            MsgBox(ff(kk), MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        Else
            ' Bytes are taken in pairs up to Length - 2, so an odd final byte is ignored. A value
            ' shorter than two bytes yields no digits and later fails the eight-digit check.
            gg = aa.Length - 2
            For hh = 0 To gg Step 2
                ii = hh + 1
                ' Hex drops leading zeros, so the pair 0x05, 0x12 gives "512". That
                ' three-character text matches none of the four-character cases and adds no digit.
                KeyReaDa(hh) = Hex(aa.GetValue(hh)) & Hex(aa.GetValue(ii))
                ' Each recognised pair becomes one digit; unrecognised pairs become empty and are
                ' skipped rather than rejected.
                Select Case KeyReaDa(hh) '//0x40認証等
                    Case "7689"
                        KeyReaDa(hh) = "0"
                    Case "398B"
                        KeyReaDa(hh) = "1"
                    Case "9B38"
                        KeyReaDa(hh) = "2"
                    Case "D890"
                        KeyReaDa(hh) = "3"
                    Case "94B4"
                        KeyReaDa(hh) = "4"
                    Case "CFD4"
                        KeyReaDa(hh) = "5"
                    Case "DF98"
                        KeyReaDa(hh) = "6"
                    Case "36FC"
                        KeyReaDa(hh) = "7"
                    Case "BF30"
                        KeyReaDa(hh) = "8"
                    Case "CE78"
                        KeyReaDa(hh) = "9"
                    Case Else
                        KeyReaDa(hh) = ""
                End Select
                ' Prepending reverses the order, so the last recognised pair becomes the first
                ' digit of dd.
                dd = KeyReaDa(hh) & dd
            Next hh
            ' Key02 is decoded the same way as Key01, but through its own table of ten codes.
            bb = ll.GetValue("Key02")
            If bb Is Nothing Then
                LoadingError = True
                ff(OP666) = Format("レジストリ起動設定読込エラー Error:001.05", "") + vbCrLf + vbCrLf
                ff(OP666) = ff(OP666) + Format("インストールが正常に終了しなかった可能性、および", "") + vbCrLf
                ff(OP666) = ff(OP666) + Format("レジストリ内の起動設定が削除された可能性があります。", "") + vbCrLf
                ff(OP666) = ff(OP666) + Format("再インストールを行ってください。", "") + vbCrLf
                MsgBox(ff(OP666), MsgBoxStyle.Exclamation, "注意")
                Exit Sub
            Else
                hh = bb.Length - 2
                For ii = 0 To hh Step 2
                    jj = ii + 1
                    jjjbin(ii) = Hex(bb.GetValue(ii)) & Hex(bb.GetValue(jj))
                    Select Case jjjbin(ii)
                        Case "D067"
                            jjjbin(ii) = "0"
                        Case "8694"
                            jjjbin(ii) = "1"
                        Case "A69D"
                            jjjbin(ii) = "2"
                        Case "7532"
                            jjjbin(ii) = "3"
                        Case "864E"
                            jjjbin(ii) = "4"
                        Case "486D"
                            jjjbin(ii) = "5"
                        Case "8434"
                            jjjbin(ii) = "6"
                        Case "E870"
                            jjjbin(ii) = "7"
                        Case "D8FE"
                            jjjbin(ii) = "8"
                        Case "753C"
                            jjjbin(ii) = "9"
                        Case Else
                            jjjbin(ii) = ""
                    End Select
                    jjj = jjjbin(ii) & jjj
                Next ii
                ll.Close()
                mm = New String(10) {}
                nn = New String(10) {}
                oo = dd.Length - 1
                ' dd must hold exactly eight digits (oo = Length - 1 = 7). Characters 0-3, 4-5 and
                ' 6-7 become year, month and day.
                If oo = 7 Then
                    For pp = 0 To oo
                        mm(pp) = dd.Substring(pp, 1)
                    Next pp
                    qq = jjj.Length - 1
                    If qq = 7 Then
                        For ii = 0 To qq
                            nn(ii) = jjj.Substring(ii, 1)
                        Next ii
                        ' Assigning the built string to a Date converts it with the current
                        ' culture. A string that is not a valid date makes this line throw instead
                        ' of reaching the error messages.
                        DateTimeStrZ05 = (mm(0) & mm(1) & mm(2) & mm(3) & "/" & mm(4) & mm(5) & "/" & mm(6) & mm(7))
                        DateTimeStrZ06 = (nn(0) & nn(1) & nn(2) & nn(3) & "/" & nn(4) & nn(5) & "/" & nn(6) & nn(7))
                    Else
                        ' A Key02 result of the wrong length reports Error:666.06, while the Key01
                        ' length failure below reports 666.05.
                        LoadingError = True
                        ff(OP666) = Format("レジストリ起動設定読込エラー Error:666.06", "") + vbCrLf + vbCrLf
                        ff(OP666) = ff(OP666) + Format("インストールが正常に終了しなかった可能性、および", "") + vbCrLf
                        ff(OP666) = ff(OP666) + Format("レジストリ内の起動設定が壊れてしまった可能性があります。", "") + vbCrLf
                        ff(OP666) = ff(OP666) + Format("再インストールを行ってください。", "") + vbCrLf
                        MsgBox(ff(OP666), MsgBoxStyle.Exclamation, "注意")
                        Exit Sub
                    End If
                Else
                    LoadingError = True
                    ff(OP666) = Format("レジストリ起動設定読込エラー Error:666.05", "") + vbCrLf + vbCrLf
                    ff(OP666) = ff(OP666) + Format("インストールが正常に終了しなかった可能性、および", "") + vbCrLf
                    ff(OP666) = ff(OP666) + Format("レジストリ内の起動設定が壊れてしまった可能性があります。", "") + vbCrLf
                    ff(OP666) = ff(OP666) + Format("再インストールを行ってください。", "") + vbCrLf
                    MsgBox(ff(OP666), MsgBoxStyle.Exclamation, "注意")
                    Exit Sub
                End If
            End If
        End If
    End Sub
#End Region

#Region "起動設定用のファイルを読込み A"
    ''' <summary>
    ''' Reads rasendate.dll from the Windows system folder as text and decodes two dates into
    ''' DateTimeStrZ03 and DateTimeStrZ04. Only the full success path returns silently. A missing
    ''' file gives Error:001.02, and any other failed check falls through to Error:666.02; both set
    ''' LoadingError.
    ''' </summary>
    Private Sub LoadingDateCheckALPHA()
        Dim cc As Integer
        Dim gg As Integer
        Dim hh As Integer
        Dim mm As Integer
        Dim oo As Integer
        Dim pp As String
        Dim qq As String
        Dim rr As String
        Dim NNN04(2000) As String
        Dim version As String
        Dim KeyRead04(2000) As String
        Dim link_(2000) As String
        Dim width_(2000) As String
        Dim jjjbin(2000) As String
        Dim str126 As String = ""
        Dim str126_ As String = ""
        Dim error_(10) As String
        Dim OP002 As Integer
        Dim OP666 As Integer

        pp = ""
        qq = ""
        rr = ""
        version = ""
        str126 = ""

        ' OP002 and OP666 only pick slots in error_ for the two messages.
        OP002 = 3
        OP666 = 5

        Dim tmp_02 As String
        tmp_02 = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System) & "\rasendate.dll"
        ' Dir returns an empty string when the path does not exist.
        If Dir(tmp_02) <> "" Then
            ' The file is read with the system's default ANSI code page, like the other files in
            ' this class.
            Dim sr As StreamReader = New StreamReader(tmp_02, System.Text.Encoding.Default)
            cc = 0
            Dim rahu As String
            Dim rahu2() As String
            Dim rahu3 As Integer
            Dim rahu4 As Integer
            Do While sr.Peek() <> -1
                NNN04(cc) = sr.ReadLine()
                str126 = ""
                gg = NNN04(cc).Length - 1
                ' Copies every character except spaces. A one-character string gives IndexOf(" ")
                ' = 0 only when it is a space, and -1 otherwise.
                For hh = 0 To gg
                    mm = 1
                    KeyRead04(hh) = NNN04(cc).Substring(hh, 1)
                    mm = KeyRead04(hh).IndexOf(" ")
                    If mm <> 0 Then
                        str126 = str126 & KeyRead04(hh)
                    End If
                Next hh
                str126_ = ""
                ' The space-free line is cut into four-character codes, each followed by a comma.
                ' A length of 12 gives oo = 2 and codes at 0, 4 and 8; lengths that are a multiple
                ' of four split evenly.
                oo = (str126.Length / 4) - 1
                For hh = 0 To oo
                    KeyRead04(hh) = str126.Substring(hh * 4, 4) & ","
                    str126_ = str126_ & KeyRead04(hh)
                Next hh
                ' version gathers the codes of all lines in file order, so it ends with a comma.
                version = version & str126_
                cc += 1
            Loop
            rahu = version
            ' Because of that trailing comma, the last element of rahu2 is empty; rahu3 is its
            ' upper bound.
            rahu2 = rahu.Split(",")
            rahu3 = UBound(rahu2)
            ' The file must have exactly 251 lines and 2002 codes, which gives an upper bound of
            ' 2002 once the empty tail is counted.
            If cc = 251 And rahu3 = 2002 Then
                ' CInt(2001 / 2) rounds 1000.5 to the even 1000, so hh runs 0..1000 and takes 1001
                ' pairs. Even-indexed codes feed link_ and odd-indexed codes feed width_, the last
                ' one at index 2001.
                For hh = 0 To CInt((rahu3 - 1) / 2)
                    gg = hh * 2
                    link_(hh) = rahu2(gg)
                    mm = hh * 2 + 1
                    width_(hh) = rahu2(mm)
                    ' Codes outside the table become empty, so only recognised codes add digits.
                    ' Digits are prepended, so the last recognised code comes first in rr.
                    Select Case link_(hh) '//0x40認証等
                        Case "7689"
                            link_(hh) = "0"
                        Case "398B"
                            link_(hh) = "1"
                        Case "9B08"
                            link_(hh) = "2"
                        Case "0890"
                            link_(hh) = "3"
                        Case "94B4"
                            link_(hh) = "4"
                        Case "CFD4"
                            link_(hh) = "5"
                        Case "DF98"
                            link_(hh) = "6"
                        Case "36FC"
                            link_(hh) = "7"
                        Case "BF30"
                            link_(hh) = "8"
                        Case "CE78"
                            link_(hh) = "9"
                        Case Else
                            link_(hh) = ""
                    End Select
                    ' width_ codes go through a second table and build qq alongside rr.
                    Select Case width_(hh) '//0x666等
                        Case "D067"
                            width_(hh) = "0"
                        Case "8694"
                            width_(hh) = "1"
                        Case "A69D"
                            width_(hh) = "2"
                        Case "7532"
                            width_(hh) = "3"
                        Case "864E"
                            width_(hh) = "4"
                        Case "486D"
                            width_(hh) = "5"
                        Case "8434"
                            width_(hh) = "6"
                        Case "E870"
                            width_(hh) = "7"
                        Case "D8FE"
                            width_(hh) = "8"
                        Case "753C"
                            width_(hh) = "9"
                        Case Else
                            width_(hh) = ""
                    End Select
                    rr = link_(hh) & rr
                    qq = width_(hh) & qq
                Next hh
                Dim jjjjjjjjjjjbin(10) As String
                Dim jjjjjjjjjjjbin2(10) As String
                ' Both rr and qq must be exactly eight digits. Otherwise control leaves these Ifs
                ' and reaches the Error:666.02 message.
                rahu3 = rr.Length - 1
                If rahu3 = 7 Then
                    For hh = 0 To rahu3
                        jjjjjjjjjjjbin(hh) = rr.Substring(hh, 1)
                    Next hh
                    rahu4 = qq.Length - 1
                    If rahu4 = 7 Then
                        For hh = 0 To rahu4
                            jjjjjjjjjjjbin2(hh) = qq.Substring(hh, 1)
                        Next hh
                        ' Characters 0-3, 4-5 and 6-7 become year, month and day, joined by
                        ' slashes before conversion to Date.
                        DateTimeStrZ03 = (jjjjjjjjjjjbin(0) & jjjjjjjjjjjbin(1) & jjjjjjjjjjjbin(2) & jjjjjjjjjjjbin(3) & "/" & jjjjjjjjjjjbin(4) & jjjjjjjjjjjbin(5) & "/" & jjjjjjjjjjjbin(6) & jjjjjjjjjjjbin(7))
                        DateTimeStrZ04 = (jjjjjjjjjjjbin2(0) & jjjjjjjjjjjbin2(1) & jjjjjjjjjjjbin2(2) & jjjjjjjjjjjbin2(3) & "/" & jjjjjjjjjjjbin2(4) & jjjjjjjjjjjbin2(5) & "/" & jjjjjjjjjjjbin2(6) & jjjjjjjjjjjbin2(7))
                        ' Closed just before the successful exit, which skips the final error
                        ' block.
                        sr.Close()
                        Exit Sub
                    End If
                End If
            End If
        Else
            ' A missing file gets its own Error:001.02 message and an immediate return.
            LoadingError = True
            error_(OP002) = Format("起動設定ファイル読込エラー Error:001.02", "") + vbCrLf + vbCrLf
            error_(OP002) = error_(OP002) + Format("インストールが正常に終了しなかった可能性があります。", "") + vbCrLf
            error_(OP002) = error_(OP002) + Format("再インストールを行ってください。", "") + vbCrLf
            MsgBox(error_(OP002), MsgBoxStyle.Exclamation, "注意")
            Exit Sub
        End If
        ' Reached when the file exists but fails the line-count, code-count or eight-digit checks.
        LoadingError = True
        error_(OP666) = Format("起動設定ファイル読込エラー Error:666.02", "") + vbCrLf + vbCrLf
        error_(OP666) = error_(OP666) + Format("インストールが正常に終了しなかった可能性、および", "") + vbCrLf
        error_(OP666) = error_(OP666) + Format("起動設定用のファイルが壊れてしまった可能性があります。", "") + vbCrLf
        error_(OP666) = error_(OP666) + Format("起動設定用のファイルの再インストールを行ってください。", "") + vbCrLf
        MsgBox(error_(OP666), MsgBoxStyle.Exclamation, "注意")
    End Sub
#End Region

#Region "フォーム読込と初期化"
    ''' <summary>
    ''' Sets the captions A000-A018 for calculation conditions and results, builds the save-slot
    ''' paths, and clears the current file name and Save01. It then starts Timer1 at 500 ms and sets
    ''' up the tooltips.
    ''' </summary>
    Private Sub Form1Load()
        A000 = "計算条件"
        A001 = "地表面からすべり始点までの深さ"
        A002 = "内 部 摩 擦 角"
        A003 = "単  位  重  量"
        A004 = "粘    着    力"
        A005 = "土圧作用点までの係数（１以下）"
        A006 = "壁 面 摩 擦 角"
        A007 = "分割数（２０≧Ｋ≧　３）"
        A008 = "地表面上載荷重（等分布）"
        A009 = "壁より上載荷重始点までの距離"
        A010 = "壁より上載荷重終点までの距離"
        A011 = "対数らせん初期半径の増分値"
        A012 = "計算結果"
        A013 = "地表面と対数らせんの交点の壁面からの距離"
        A014 = "対数らせんの内角"
        A015 = "土      圧"
        A016 = "側  圧  係  数"
        A017 = "壁よりらせん中心までの距離"
        A018 = "壁よりらせん中心までの距離"

        ' The Save folder sits beside the executable, so every slot path depends on where the
        ' program runs from.
        DIR00001 = Application.StartupPath & "\Save"
        '//ファイルの指定
        save_(0) = DIR00001 & "\ssv.s01"
        save_(1) = DIR00001 & "\ssv.s02"
        save_(2) = DIR00001 & "\ssv.s03"
        save_(3) = DIR00001 & "\ssv.s04"
        save_(4) = DIR00001 & "\ssv.s05"
        save_(5) = DIR00001 & "\ssv.s06"
        save_(6) = DIR00001 & "\ssv.s07"
        save_(7) = DIR00001 & "\ssv.s08"
        save_(8) = DIR00001 & "\ssv.s09"
        save_(9) = DIR00001 & "\ssv.s10"
        save_(10) = DIR00001 & "\ssv.s11"
        save_(11) = DIR00001 & "\ssv.s12"
        save_(12) = DIR00001 & "\ssv.s13"
        save_(13) = DIR00001 & "\ssv.s14"
        save_(14) = DIR00001 & "\ssv.s15"
        save_(15) = DIR00001 & "\ssv.s16"
        save_(16) = DIR00001 & "\ssv.s17"
        save_(17) = DIR00001 & "\ssv.s18"
        save_(18) = DIR00001 & "\ssv.s19"
        save_(19) = DIR00001 & "\ssv.s20"
        save_(20) = DIR00001 & "\ssv.s21"
        save_(21) = DIR00001 & "\ssv.s22"
        save_(22) = DIR00001 & "\ssv.s23"
        save_(23) = DIR00001 & "\ssv.s24"
        save_(24) = DIR00001 & "\ssv.s25"
        save_(25) = DIR00001 & "\ssv.s26"
        save_(26) = DIR00001 & "\ssv.s27"
        save_(27) = DIR00001 & "\ssv.s28"
        save_(28) = DIR00001 & "\ssv.s29"
        save_(29) = DIR00001 & "\ssv.s30"
        SavefileName001 = ""
        Save01 = ""

        ' From here on, Timer1 ticks every 500 ms.
        Timer1.Enabled = True
        Timer1.Interval = 500
        ExcelDefault = False
        ToolTipSetUp001()
        ToolTipSetUp002()
    End Sub
#End Region

#Region "起動設定用のファイルを読込み"
    ''' <summary>
    ''' Reads the settings file SAVEINI and applies three startup options: reopening the last data
    ''' file, pressing Button6, and restoring the window position. Nothing happens if the file is
    ''' absent or has the wrong shape.
    ''' </summary>
    Private Sub LoadingA()
        Dim LineCount As Integer
        If Dir(SAVEINI) <> "" Then
            Dim sr As StreamReader = New StreamReader(SAVEINI, System.Text.Encoding.Default)
            LineCount = 0
            Dim FileText As String = ""
            Do While sr.Peek() <> -1
                ' ReadLine strips line breaks, and lines are joined with no separator. Commas
                ' alone delimit fields, so a field broken across two lines is glued back together.
                FileText += sr.ReadLine()
                LineCount += 1
            Loop
            sr.Close()
            Dim Fields() As String
            Dim LastField As Integer
            Fields = FileText.Split(",")
            LastField = UBound(Fields)
            ' The file is accepted only with exactly 9 lines and 17 fields (upper bound 16). Field
            ' 2 flags reopening, 4 flags Button6 and 6 flags window position; 11 holds the file
            ' path, and 12 and 13 hold the left and top coordinates.
            If LineCount = 9 And LastField = 16 Then
                'ファイルの読み込みデータ格納ファイル名 = 開いているファイル名
                If Fields(2) = "True" Then
                    SavefileName001 = Fields(11)
                    ' SaveN runs with the path already in SavefileName001, and Save01 as it stands
                    ' afterwards picks how to reload.
                    SaveN()
                    If Save01 = "DataSave" Then
                        QLoading()
                    ElseIf Save01 = "" Then
                        MsgBox("前回終了時に読込または保存がされていません。" + vbCrLf, MsgBoxStyle.Exclamation, "注意")
                    Else
                        Loading()
                        ' Loading's Clear() empties the file name, so the file just read is made
                        ' the current one again.
                        SavefileName001 = Fields(11)
                    End If
                End If
                If Fields(4) = "True" Then
                    ' PerformClick raises Button6's Click event as a user click would.
                    Button6.PerformClick()
                End If
                If Fields(6) = "True" Then
                    ' A manual start position keeps the form at the stored Left and Top. CInt
                    ' throws if field 12 or 13 is not numeric.
                    StartPosition = FormStartPosition.Manual
                    Me.Left = CInt(Fields(12))
                    Me.Top = CInt(Fields(13))
                End If
            End If
        End If
    End Sub
#End Region

#Region "レファレンスファイル"
    ''' <summary>
    ''' Loads a file in the SlotValues layout by converting the first 221 comma-separated fields
    ''' with CDbl into SlotValues(0..220). No line or field count is checked, so a shorter file or a
    ''' non-numeric field makes the conversion throw. A missing file does nothing.
    ''' </summary>
    Private Sub QLoading()
        If Dir(SavefileName001) <> "" Then
            Dim sr As StreamReader = New StreamReader(SavefileName001, System.Text.Encoding.Default)
            Dim FileText As String = ""
            Do While sr.Peek() <> -1
                FileText += sr.ReadLine()
            Loop
            sr.Close()
            Dim Fields() As String
            Fields = FileText.Split(",")
            Dim gg As Integer
            For gg = 0 To 16
                SlotValues(gg) = CDbl(Fields(gg))
            Next gg
            For gg = 17 To 220
                SlotValues(gg) = CDbl(Fields(gg))
            Next gg
            ' The values must be in SlotValues before these three calls, which run in this order.
            MFormLoad()
            TextColor()
            DataGridLoad()
            ' The tooltip text is built once, from the grid's current row at this moment. Row
            ' index 0 shows as division point 1.
            ToolTip1.SetToolTip(DataGrid1, _
            "出力結果ですので、変更できません。" + vbCrLf _
            + "ダブルクリックで" _
            + "分割点 " + CStr(DataGrid1.CurrentRowIndex + 1) + " をグラフィックを表示します。")
        End If
    End Sub
#End Region

#Region "データの読込"

    ''' <summary>
    ''' Loads a saved calculation file. The 17 inputs go to both TextBox001-017 and the variables
    ''' D..YR, and 51 rows of results go to T_, G_, E_ and Y_ before DataGridLoad shows them. Any
    ''' file without exactly 70 lines and 309 fields is rejected with a message.
    ''' </summary>
    Private Sub Loading()
        Dim gg As Integer
        Dim ww As Integer
        If Dir(SavefileName001) <> "" Then
            Dim sr As StreamReader = New StreamReader(SavefileName001, System.Text.Encoding.Default)
            Dim LineCount As Integer
            Dim FileText As String
            FileText = ""
            gg = 0
            LineCount = 0
            Do While sr.Peek() <> -1
                FileText += sr.ReadLine()
                LineCount += 1
            Loop
            sr.Close()
            Dim Fields() As String
            Dim LastField As Integer
            Fields = FileText.Split(",")
            LastField = UBound(Fields)
            ' The shape check comes before Clear, so a rejected file leaves the form as it was.
            If LineCount = 70 And LastField = 308 Then
                Clear()
                ' Inputs sit every third field from 3 to 33, then every third from 37 to 52. Field
                ' 36 is skipped, making a step of four between 33 and 37.
                TextBox001.Text = Fields(3)
                TextBox002.Text = Fields(6)
                TextBox003.Text = Fields(9)
                TextBox004.Text = Fields(12)
                TextBox005.Text = Fields(15)
                TextBox006.Text = Fields(18)
                TextBox007.Text = Fields(21)
                TextBox008.Text = Fields(24)
                TextBox009.Text = Fields(27)
                TextBox010.Text = Fields(30)
                TextBox011.Text = Fields(33)
                TextBox012.Text = Fields(37)
                TextBox013.Text = Fields(40)
                TextBox014.Text = Fields(43)
                TextBox015.Text = Fields(46)
                TextBox016.Text = Fields(49)
                TextBox017.Text = Fields(52)
                ' The variables take the same fields as the text boxes. CDbl throws on non-numeric
                ' text, and by then Clear has already run.
                D = CDbl(Fields(3))
                A = CDbl(Fields(6))
                U = CDbl(Fields(9))
                C = CDbl(Fields(12))
                Q = CDbl(Fields(15))
                T = CDbl(Fields(18))
                K = CDbl(Fields(21))
                Q11 = CDbl(Fields(24))
                L11 = CDbl(Fields(27))
                L22 = CDbl(Fields(30))
                R33 = CDbl(Fields(33))
                L = CDbl(Fields(37))
                I = CDbl(Fields(40))
                P = CDbl(Fields(43))
                S = CDbl(Fields(46))
                LR = CDbl(Fields(49))
                YR = CDbl(Fields(52))
                TextColor()
                ' Result rows are five fields wide, starting at 54. Row n holds T_ at 54+5n, G_ at
                ' 55+5n, E_ at 56+5n and Y_ at 57+5n, for n = 0..50, and the fifth field is not
                ' read. For example, ww = 59 gives gg = 5 and index 1.
                For ww = 54 To 304 Step 5
                    gg = ww - 54
                    ' gg is always a multiple of five, so the Double quotient is a whole number
                    ' when used as an index.
                    T_(gg / 5) = CDbl(Fields(ww))
                Next ww
                For ww = 55 To 305 Step 5
                    gg = ww - 55
                    G_(gg / 5) = CDbl(Fields(ww))
                Next ww
                For ww = 56 To 306 Step 5
                    gg = ww - 56
                    E_(gg / 5) = CDbl(Fields(ww))
                Next ww
                For ww = 57 To 307 Step 5
                    gg = ww - 57
                    Y_(gg / 5) = CDbl(Fields(ww))
                Next ww
                ' The grid is filled only after all four result arrays are set.
                DataGridLoad()
            Else
                MsgBox( _
                    "このファイルは対数らせんの計算用ファイルではありません。", _
                    MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
    End Sub
#End Region

End Class

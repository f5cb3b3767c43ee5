' Shows a license-entry dialog that displays the trial days, end date and user ID, then checks the
' typed key against the ten entries KEY_(0) to KEY_(9). On a match the key is kept in KEY001,
' UserKeyOn and MFO9 are set, PassWordRegistry writes an encoded binary value under the current
' user's registry key, and the settings file named by SAVEINI is created or rewritten with the key
' on its last line before the form closes. On a mismatch a warning is shown and the dialog stays
' open, while Cancel only sets MFO9F and closes. Load records the window position and Closing
' restores it, and both skip their work when ErrorNo000 is set.
Imports System.IO
Imports Microsoft.Win32

Public Class Form9
    Inherits System.Windows.Forms.Form

#Region "フィールド領域"

    ''' <summary>
    ''' Set once in Form9_Load and written back in Form9_Closing, so the window reopens where it
    ''' first appeared even if the user dragged it.
    ''' </summary>
    Dim DefX, DefY As Integer       '起動時のウィンドウ表示座標

#End Region

#Region "フォームのイベント"

    '起動時
    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When ErrorNo000 is set the form closes and hides itself at once, so none of the boxes
        ' below are filled and DefX and DefY keep their default of zero.
        If ErrorNo000 Then
            Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub
        End If

        '試用期間

        TextBox2.Text = DAYSFor
        ' An empty DAYSFor shows "*" instead of a blank box.
        If TextBox2.Text = "" Then TextBox2.Text = "*"

        '終了日

        TextBox4.Text = "[ ～ " & EndDate & " ]"

        'ユーザーID

        TextBoxUser02.Text = UserID

        ' Puts the caret in the license box so the user can type straight away.
        TextBoxUser04.Focus()

        DefX = Left         '起動時のウィンドウ表示座標
        DefY = Top

    End Sub

    '終了時
    Private Sub Form9_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Same ErrorNo000 path as in Load; returning here also skips restoring the position, which
        ' matters because DefX and DefY were never recorded in that case.
        If ErrorNo000 Then

            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub
        End If

        ' Clearing the box means the previous entry is not shown when the form is opened again.
        TextBoxUser04.Clear()

        Left = DefX         'ウィンドウの表示位置を起動時の位置に戻す
        Top = DefY

    End Sub

#End Region

#Region "ボタン操作"

    'OK
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The entry must equal one of KEY_(0) through KEY_(9) exactly; Or, unlike OrElse,
        ' evaluates all ten comparisons before deciding.
        If KEY_(0) = TextBoxUser04.Text Or KEY_(1) = TextBoxUser04.Text Or KEY_(2) = TextBoxUser04.Text Or KEY_(3) = TextBoxUser04.Text Or KEY_(4) = TextBoxUser04.Text Or KEY_(5) = TextBoxUser04.Text Or KEY_(6) = TextBoxUser04.Text Or KEY_(7) = TextBoxUser04.Text Or KEY_(8) = TextBoxUser04.Text Or KEY_(9) = TextBoxUser04.Text Then
            KEY001 = TextBoxUser04.Text
            UserKeyOn = True

            MFO9 = True

            ' The registry value is written before the settings file is touched, so an exception
            ' in the file step leaves the registry already updated.
            PassWordRegistry()                                                  '元データをパスワードでロック処理

            ' Dir returns an empty string for a missing file, so this branch rewrites an existing
            ' settings file and the Else branch creates a new one.
            If Not Dir(SAVEINI) = "" Then
                Dim sr As New StreamReader(SAVEINI, System.Text.Encoding.Default)
                Dim vRenew As String = ""
                Dim I, L As Integer
                Dim vFile() As String

                Do While sr.Peek <> -1
                    vRenew = vRenew & sr.ReadLine
                    I = I + 1
                Loop

                vFile = vRenew.Split(","c)

                L = UBound(vFile)

                sr.Close()

                ' Only a file of exactly nine lines and seventeen fields is rewritten; any other
                ' shape is left as it is. For the file written by the Else branch the joined text
                ' is "System Configuration,t1,False,t2,False,t3,False,,,,,name,X,Y,KEY,,", giving
                ' fields 0 to 16, so UBound is 16.
                If I = 9 And L = 16 Then

                    ' The old file is deleted because FileMode.CreateNew below throws if the file
                    ' still exists.
                    If Not Dir(SAVEINI) = "" Then Kill(SAVEINI)

                    Dim fs As New FileStream(SAVEINI, FileMode.CreateNew, FileAccess.Write, FileShare.None)    '新規保存
                    Dim w As New StreamWriter(fs, System.Text.Encoding.Default)

                    ' Fields 0 to 13 go back in the same nine-line layout; old field 14, the
                    ' previous key, is replaced by KEY001 on the last line, and its ",," brings
                    ' back empty fields 15 and 16, so the result passes the check above next time.
                    w.WriteLine(vFile(0) & ",")                 '拡張子
                    w.WriteLine(vFile(1) & "," & vFile(2) & ",") '起動時に前回終了時の保存データを表示する、試用期間
                    w.WriteLine(vFile(3) & "," & vFile(4) & ",") '起動時に入力補助を表示する、試用期間
                    w.WriteLine(vFile(5) & "," & vFile(6) & ",") '起動時のウインドウ表示位置を前回終了位置にする、試用期間
                    w.WriteLine(vFile(7) & "," & vFile(8) & ",") 'Isフィールド上で値の変更時に再計算する、試用期間
                    w.WriteLine(vFile(9) & "," & vFile(10) & ",") 'SI単位（m,N,J,kg,℃）選択画面表示	試用期間	
                    w.WriteLine(vFile(11) & ",") '起動時のシート選択状態	試用期間
                    w.WriteLine(vFile(12) & "," & vFile(13) & ",")

                    w.WriteLine(KEY001 & ",,")      'ユーザーID

                    w.Flush()
                    w.Close()
                End If
            Else
                ' Writes defaults in the same nine-line, seventeen-field layout that the rewrite
                ' branch checks for, so a later successful entry takes that path.
                Dim fs1 As New FileStream(SAVEINI, FileMode.CreateNew, FileAccess.Write, FileShare.None)    '新規保存
                Dim w1 As New StreamWriter(fs1, System.Text.Encoding.Default)

                w1.WriteLine("System Configuration,")                 '拡張子
                w1.WriteLine("起動時に前回終了時の保存データを表示する。,False,")
                w1.WriteLine("起動時に入力補助を表示する。,False,")
                w1.WriteLine("起動時のウインドウ表示位置を前回終了位置にする。,False,")
                w1.WriteLine(",,")
                w1.WriteLine(",,")
                w1.WriteLine(SavefileName001 & ",")                                 '終了時のファイル名
                w1.WriteLine(DefaultSettingX & "," & DefaultSettingY & ",")         '終了時の起動位置
                w1.WriteLine(KEY001 & ",,")      'ユーザーID

                w1.Flush()
                w1.Close()
            End If

        Else        '数値が違う場合

            ' Only text(2) is used; it holds the two-line warning shown in the message box.
            Dim text As String() = New String(2) {}
            text(2) = Format("Licenseが違います。", "") & vbCrLf
            text(2) += Format("もう一度入力してください。", "") & vbCrLf
            MsgBox(text(2), MsgBoxStyle.Exclamation, "注意")

            TextBoxUser04.Clear()
            TextBoxUser04.Focus()

            ' Leaving here keeps the dialog open for another try; the Close below runs only after
            ' a match.
            Exit Sub
        End If

        Me.Close()

    End Sub

    'Cancel
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' MFO9F marks the cancel path, as MFO9 marks a successful entry in Button1_Click; the key
        ' is not stored.
        MFO9F = True        'Cancelされた場合

        Me.Close()

    End Sub

#End Region


#Region "元データのパスワードを作成して配列セット"

    ''' <summary>
    ''' Builds a 951-character string of random letters and digits with ",KEY001," planted in it,
    ''' turns each character into four hex digits through a fixed table, converts the digit pairs
    ''' into bytes and saves the bytes as the binary value "Key" under a subkey of
    ''' HKEY_CURRENT_USER.
    ''' </summary>
    Private Sub PassWordRegistry()

        Dim EE As String() = New String(1000) {}             'ユーザー情報Key01変換後

        Dim KeyString As String                              'ユーザー情報Key02
        Dim KeyStringLen As Integer                          'ユーザー情報Key02.Len()
        Dim KeyStringLen1 As Integer                         'ユーザー情報Key02.Len()
        Dim BinaryLen As Integer                             'Binary長さ

        Dim AA() As String
        Dim tmp As String

        Dim BB As String()

        BB = New String(1000) {}
        AA = New String(3000) {}
        Dim CC As String() = New String(3000) {}

        Dim IntC1 As Integer
        Dim IntC2 As Integer
        Dim IntC3 As Integer

        Dim Key00 As String() = New String(1000) {}
        Dim Key01 As String() = New String(1000) {}

        Dim rnd As New Random()                             'インスタンス化
        Dim strnow As String = ""
        Dim BinaryString As String = ""

        tmp = ""

        Dim j As Integer = 0

        ' Only slots 0 to 950 are filled and later read; slots 951 to 1000 stay Nothing.
        For j = 0 To 950


            ' Random.Next excludes its upper bound, so values run from 1 to 62; the Integer is
            ' stored in a String slot, so the Select below compares text such as "7". A Random
            ' made with the default seed gives different filler on each call.
            Key00(j) = rnd.Next(1, 63)      '1-62の中で1つランダムな数値
            'rndはシードを固定するまたはプログラムのバージョンが変わったらアウト。

            Select Case Key00(j)

                ' The 62 cases map in order to A to Z, a to z and 0 to 9, so every filled slot
                ' ends up as one of those characters.
                Case "1"
                    Key00(j) = "A"
                Case "2"
                    Key00(j) = "B"
                Case "3"
                    Key00(j) = "C"
                Case "4"
                    Key00(j) = "D"
                Case "5"
                    Key00(j) = "E"
                Case "6"
                    Key00(j) = "F"
                Case "7"
                    Key00(j) = "G"
                Case "8"
                    Key00(j) = "H"
                Case "9"
                    Key00(j) = "I"
                Case "10"
                    Key00(j) = "J"
                Case "11"
                    Key00(j) = "K"
                Case "12"
                    Key00(j) = "L"
                Case "13"
                    Key00(j) = "M"
                Case "14"
                    Key00(j) = "N"
                Case "15"
                    Key00(j) = "O"
                Case "16"
                    Key00(j) = "P"
                Case "17"
                    Key00(j) = "Q"
                Case "18"
                    Key00(j) = "R"
                Case "19"
                    Key00(j) = "S"
                Case "20"
                    Key00(j) = "T"
                Case "21"
                    Key00(j) = "U"
                Case "22"
                    Key00(j) = "V"
                Case "23"
                    Key00(j) = "W"
                Case "24"
                    Key00(j) = "X"
                Case "25"
                    Key00(j) = "Y"
                Case "26"
                    Key00(j) = "Z"
                Case "27"
                    Key00(j) = "a"
                Case "28"
                    Key00(j) = "b"
                Case "29"
                    Key00(j) = "c"
                Case "30"
                    Key00(j) = "d"
                Case "31"
                    Key00(j) = "e"
                Case "32"
                    Key00(j) = "f"
                Case "33"
                    Key00(j) = "g"
                Case "34"
                    Key00(j) = "h"
                Case "35"
                    Key00(j) = "i"
                Case "36"
                    Key00(j) = "j"
                Case "37"
                    Key00(j) = "k"
                Case "38"
                    Key00(j) = "l"
                Case "39"
                    Key00(j) = "m"
                Case "40"
                    Key00(j) = "n"
                Case "41"
                    Key00(j) = "o"
                Case "42"
                    Key00(j) = "p"
                Case "43"
                    Key00(j) = "q"
                Case "44"
                    Key00(j) = "r"
                Case "45"
                    Key00(j) = "s"
                Case "46"
                    Key00(j) = "t"
                Case "47"
                    Key00(j) = "u"
                Case "48"
                    Key00(j) = "v"
                Case "49"
                    Key00(j) = "w"
                Case "50"
                    Key00(j) = "x"
                Case "51"
                    Key00(j) = "y"
                Case "52"
                    Key00(j) = "z"
                Case "53"
                    Key00(j) = "0"
                Case "54"
                    Key00(j) = "1"
                Case "55"
                    Key00(j) = "2"
                Case "56"
                    Key00(j) = "3"
                Case "57"
                    Key00(j) = "4"
                Case "58"
                    Key00(j) = "5"
                Case "59"
                    Key00(j) = "6"
                Case "60"
                    Key00(j) = "7"
                Case "61"
                    Key00(j) = "8"
                Case "62"
                    Key00(j) = "9"
            End Select
        Next

        'ユーザーIDの文字列の切り分け

        BinaryString = "," & KEY001 & ","

        '文字数取得

        BinaryLen = BinaryString.Length - 1

        ' For KEY001 = "AB-1" the string ",AB-1," has six characters and overwrites slots 300 to
        ' 305; only slots up to 950 are read below.
        For j = 0 To BinaryLen
            Key00(j + 300) = BinaryString.Substring(j, 1)               '1文字ずつ配列に入れる
        Next

        ' Prepending reverses the order, so Key00(950) comes first and Key00(0) last; ",AB-1,"
        ' therefore appears reversed as ",1-BA," at string positions 645 to 650.
        For j = 0 To 950
            strnow = Key00(j) & strnow
        Next

        KeyString = strnow

        ' Every slot holds one character, so KeyString has 951 characters and this is 950.
        KeyStringLen1 = KeyString.Length - 1

        For j = 0 To KeyStringLen1
            BB(j) = KeyString.Substring(j, 1)               '1文字ずつ配列に入れる

            ' Letters, digits, "-" and "," each have a four-digit hex code; any other character
            ' would pass through unchanged and break the even hex-digit count relied on below.
            Select Case BB(j)

                Case "A"
                    BB(j) = "23F7"
                Case "B"
                    BB(j) = "A86F"
                Case "C"
                    BB(j) = "E75D"
                Case "D"
                    BB(j) = "4E65"
                Case "E"
                    BB(j) = "A6E0"
                Case "F"
                    BB(j) = "B2EA"
                Case "G"
                    BB(j) = "25C3"
                Case "H"
                    BB(j) = "32AE"
                Case "I"
                    BB(j) = "3514"
                Case "J"
                    BB(j) = "EF45"
                Case "K"
                    BB(j) = "D862"
                Case "L"
                    BB(j) = "6F56"
                Case "M"
                    BB(j) = "DADA"
                Case "N"
                    BB(j) = "8684"
                Case "O"
                    BB(j) = "3E83"
                Case "P"
                    BB(j) = "BBEB"
                Case "Q"
                    BB(j) = "EA73"
                Case "R"
                    BB(j) = "A0EB"
                Case "S"
                    BB(j) = "FA65"
                Case "T"
                    BB(j) = "32EA"
                Case "U"
                    BB(j) = "E654"
                Case "V"
                    BB(j) = "DFBD"
                Case "W"
                    BB(j) = "486F"
                Case "X"
                    BB(j) = "AE46"
                Case "Y"
                    BB(j) = "4EA6"
                Case "Z"
                    BB(j) = "A646"
                Case "a"
                    BB(j) = "1866"
                Case "b"
                    BB(j) = "A690"
                Case "c"
                    BB(j) = "E08F"
                Case "d"
                    BB(j) = "B650"
                Case "e"
                    BB(j) = "20E0"
                Case "f"
                    BB(j) = "F53A"
                Case "g"
                    BB(j) = "AB53"
                Case "h"
                    BB(j) = "A253"
                Case "i"
                    BB(j) = "4387"
                Case "j"
                    BB(j) = "EE98"
                Case "k"
                    BB(j) = "3AB0"
                Case "l"
                    BB(j) = "64B0"
                Case "m"
                    BB(j) = "6C70"
                Case "n"
                    BB(j) = "49AA"
                Case "o"
                    BB(j) = "4A30"
                Case "p"
                    BB(j) = "484C"
                Case "q"
                    BB(j) = "486C"
                Case "r"
                    BB(j) = "1874"
                Case "s"
                    BB(j) = "4794"
                Case "t"
                    BB(j) = "E328"
                Case "u"
                    BB(j) = "A084"
                Case "v"
                    BB(j) = "387A"
                Case "w"
                    BB(j) = "B763"
                Case "x"
                    BB(j) = "C387"
                Case "y"
                    BB(j) = "4870"
                Case "z"
                    BB(j) = "A387"
                Case "0"
                    BB(j) = "7689"
                Case "1"
                    BB(j) = "398B"
                Case "2"
                    BB(j) = "9B38"
                Case "3"
                    BB(j) = "D890"
                Case "4"
                    BB(j) = "94B4"
                Case "5"
                    BB(j) = "CFD4"
                Case "6"
                    BB(j) = "DF98"
                Case "7"
                    BB(j) = "36FC"
                Case "8"
                    BB(j) = "BF30"
                Case "9"
                    BB(j) = "CE78"
                Case "-"
                    BB(j) = "FFDD"
                Case ","
                    BB(j) = "DDFF"
            End Select

            ' With 951 characters of four digits each, tmp ends up 3804 hex digits long.
            tmp = tmp & BB(j)                                           'stringのArrayを1つのstringに変換

        Next j

        ' CreateSubKey opens the subkey if it exists and creates it otherwise, and being under
        ' CurrentUser the value is kept per Windows user.
        Dim Keys As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SampleVendor\Rasen")

        ' For 3804 digits this gives 3804 / 2 - 1 = 1901, the last byte index; the division yields
        ' a Double, so CInt converts it back.
        KeyStringLen = CInt(tmp.Length / 2 - 1)

        ' The array has 2001 bytes; indexes 0 to 1901 are filled and the remaining 99 stay zero,
        ' and the whole array is stored.
        Dim Key As Byte() = New Byte(2000) {}


        For j = 0 To KeyStringLen

            ' Takes the j-th pair of hex digits, starting at character j * 2.
            CC(j) = tmp.Substring(j * 2, 2)

            ' Only digits and uppercase A to F are handled, which covers everything the table
            ' above produces.
            Select Case CC(j).Substring(0, 1)
                Case "0"
                    IntC1 = 0
                Case "1"
                    IntC1 = 1
                Case "2"
                    IntC1 = 2
                Case "3"
                    IntC1 = 3
                Case "4"
                    IntC1 = 4
                Case "5"
                    IntC1 = 5
                Case "6"
                    IntC1 = 6
                Case "7"
                    IntC1 = 7
                Case "8"
                    IntC1 = 8
                Case "9"
                    IntC1 = 9
                Case "A"
                    IntC1 = 10
                Case "B"
                    IntC1 = 11
                Case "C"
                    IntC1 = 12
                Case "D"
                    IntC1 = 13
                Case "E"
                    IntC1 = 14
                Case "F"
                    IntC1 = 15
            End Select


            Select Case CC(j).Substring(1, 1)
                Case "0"
                    IntC2 = 0
                Case "1"
                    IntC2 = 1
                Case "2"
                    IntC2 = 2
                Case "3"
                    IntC2 = 3
                Case "4"
                    IntC2 = 4
                Case "5"
                    IntC2 = 5
                Case "6"
                    IntC2 = 6
                Case "7"
                    IntC2 = 7
                Case "8"
                    IntC2 = 8
                Case "9"
                    IntC2 = 9
                Case "A"
                    IntC2 = 10
                Case "B"
                    IntC2 = 11
                Case "C"
                    IntC2 = 12
                Case "D"
                    IntC2 = 13
                Case "E"
                    IntC2 = 14
                Case "F"
                    IntC2 = 15
            End Select

            ' For a pair such as "7F" this gives 7 * 16 + 15 = 127; the largest pair "FF" gives
            ' 255, which still fits in a Byte.
            IntC3 = IntC1 * 16 + IntC2
            Key(j) = CByte(IntC3)

        Next

        '汎用登録キー
        Keys.SetValue("Key", Key)
        ' Passing a Byte array to SetValue stores the value as binary data, replacing any earlier
        ' "Key" value; closing releases the registry handle.
        Keys.Close()

    End Sub

#End Region

#Region "キーボード制限"

    'テキストボックスで利用を許可する文字(文字コード)
    Private Sub TextBoxUser04_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxUser04.KeyPress
        ' Only typed characters are filtered here; digits, letters, "-" and BackSpace pass so the
        ' box can still be edited.
        Select Case e.KeyChar
            'テキストボックスにフォーカスがある状態で0～9、a～z、A～Z、[BackSpace]、[-]以外が入力された場合は
            '無効にする
            Case "0"c To "9"c, "a"c To "z"c, "A"c To "Z"c, ControlChars.Back, "-"c
            '必要な値のみを入力出来るように
            '上記以外のキーの場合は、入力を無効にする
            Case Else
                ' Setting Handled discards the keystroke so it never reaches the text box.
                e.Handled = True
        End Select
    End Sub

#End Region

End Class

' Gathers application, runtime, OS, CPU, memory and startup-drive details into text boxes, and
' edits three startup options kept in the SAVEINI text file. Form8_Load fills the system fields
' through Loading, then sets the check boxes through LoadingA. Button1 writes the check boxes back
' through Saving before closing, while Button2 closes without writing. The flags ErrorNo000 and
' UserKeyOn are shared with the rest of the program and are read on load, on each Timer1 tick and
' on closing. The window position taken at the end of loading is put back when the form closes.
Imports Microsoft.Win32
Imports System
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Text
Public Class Form8

#Region "Declaration"
    ''' <summary>
    ''' Left and Top captured at the end of Form8_Load; Form8_Closing writes them back.
    ''' </summary>
    Private DefX As Integer
    Private DefY As Integer
#End Region

#Region "Subroutine"
    ''' <summary>
    ''' Maps Environment.OSVersion to a display name by platform, then by major and minor version; a
    ''' combination no branch covers, for example NT major 5 minor 2, leaves the empty string set at
    ''' the start.
    ''' </summary>
    Private Function OSVer() As String '' OSのバージョン

        Dim strVersion As String = ""

        OSVer = ""

        With Environment.OSVersion
            Select Case .Platform

                '' Windows 95, 98, Me
                Case PlatformID.Win32Windows

                    ''マイナーバージョンより
                    Select Case .Version.Minor
                        Case 0
                            ''Windows95
                            Select Case .Version.Revision.ToString()
                                Case "950a"
                                    strVersion = ":SP1"
                                Case "950B"
                                    strVersion = ":OSR2 & OSR2.1"
                                Case "950C"
                                    strVersion = ":OSR2.5"
                                Case Else
                                    strVersion = ""
                            End Select
                            OSVer = "Windows 95" & "(" & strVersion & ")"
                        Case 10
                            ''Windows98
                            Select Case .Version.Revision.ToString()
                                Case "2222A"
                                    OSVer = "Windows 98 Second Edition"
                                Case Else
                                    OSVer = "Windows 98"
                            End Select
                        Case 90
                            ''WindowsMe
                            OSVer = "Windows Me"
                    End Select

                    '' Windows NT, 2000, XP
                Case PlatformID.Win32NT

                    ''メジャーバージョンより
                    Select Case .Version.Major
                        Case 3
                            ''マイナーバージョンより
                            Select Case .Version.Minor
                                Case 0
                                    strVersion = "NT3"
                                Case 1
                                    strVersion = "NT3.1"
                                Case 5
                                    strVersion = "NT3.5"
                                Case 51
                                    strVersion = "NT3.51"
                            End Select
                            OSVer = "Windows " & strVersion
                        Case 4
                            OSVer = "Windows NT4.0"
                        Case 5
                            ''マイナーバージョンより
                            Select Case .Version.Minor
                                Case 0 ''Windows2000
                                    ' The service pack text from getServicePack is wrapped in
                                    ' parentheses, giving "Windows 2000(" & text & ")".
                                    strVersion = "(" & getServicePack() & ")"
                                    OSVer = "Windows 2000" & strVersion
                                Case 1 ''WindowsXP
                                    strVersion = "(" & getServicePack() & ")"
                                    OSVer = "Windows XP" & strVersion
                            End Select
                        Case Else
                            OSVer = "（不明）"
                    End Select

                    '' Windows 3.1 (Win32sがインストールされている場合）
                Case PlatformID.Win32S
                    OSVer = "Win32s"

                    '' 不明
                Case Else
                    OSVer = "（不明）"
            End Select
        End With
    End Function
    ''' <summary>
    ''' Fills the machine tab. The CPU registry lookup is the only early exit, so when that key
    ''' cannot be opened, the memory, drive and file-system boxes keep their designer text.
    ''' </summary>
    Private Sub Loading()
        Dim DriveName As String
        Dim ver As Version

        Dim num As Integer
        Dim MstrCPUName As String
        Dim MstrCPUId As String

        ' Takes the drive letter from the startup path, e.g. "C" from "C:\Tools\App"; it names the
        ' drive in the labels and the drive queried for space.
        DriveName = Application.StartupPath.Substring(0, 1)
        'バージョン取得
        ver = New Version(Application.ProductVersion)
        TextBoxApp02.Text = "Ver. " & ver.Major & "." & ver.Minor
        TextBoxApp03.Text = Application.StartupPath
        ' An empty runtime directory is treated as no runtime, and the version box is then
        ' cleared.
        If System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory() = "" Then
            TextBoxRun01.Text = "なし"
            TextBoxRun02.Text = ""
        Else
            TextBoxRun01.Text = System.Runtime.InteropServices.RuntimeEnvironment.SystemConfigurationFile
            TextBoxRun02.Text = System.Runtime.InteropServices.RuntimeEnvironment.GetSystemVersion()
        End If

        TextBoxMachS12.Text = OSVer()

        ' Declared without a type so the COM FileSystemObject created below is called late-bound.
        Dim objFSO
        Dim objDrv

        ' Opened read-only (False), and only for the first processor entry.
        Dim CpuKey As RegistryKey = Registry.LocalMachine.OpenSubKey("HARDWARE\DESCRIPTION\System\CentralProcessor\0", False)
        If CpuKey Is Nothing Then Return
        With CpuKey
            ' CType of a missing value gives 0, so the clock then shows as "0MHz".
            num = CType(.GetValue("~MHz"), Integer)             'CPU Clock
            MstrCPUName = CType(.GetValue("VendorIdentifier"), String)     'CPU Name
            MstrCPUId = CType(.GetValue("Identifier"), String)             'CPU Name
            .Close()                                              'レジストリキーを閉じる
        End With

        ' A missing VendorIdentifier comes back as Nothing, which VB compares equal to "", so both
        ' cases show only the clock, e.g. "2400MHz".
        If MstrCPUName = "" Then
            TextBoxMachS14.Text = num & "MHz"
        Else
            TextBoxMachS14.Text = MstrCPUName & " " & num & "MHz"
        End If

        TextBoxMachS141.Text = MstrCPUId


        Dim Cls As New ManagementClass("Win32_OperatingSystem")
        Dim Obj As ManagementObject
        ' Each instance overwrites the box, so the last one returned is what remains.
        For Each Obj In Cls.GetInstances
            ' WMI reports both values in kilobytes, so dividing by 1024 gives MB; 8388608 KB free
            ' of 16777216 shows "8,192.0MB(16,384.0MB)".
            TextBoxMachS15.Text = Format(Val(Obj.Item("FreePhysicalMemory").ToString) / 1024, "#,0.0") & "MB" & "(" & Format(Val(Obj.Item("TotalVisibleMemorySize").ToString) / 1024, "#,0.0") & "MB)"
        Next



        ' The drive object below uses the same DriveName; its FreeSpace and TotalSize are bytes
        ' divided by 1024 three times, so 107374182400 bytes shows "100.0GB".
        TextBoxMachS06.Text = "HDD" & " " & "[" & DriveName & "]" & " ：" '"HDD [C] ："
        TextBoxMachS07.Text = "FileSystem" & " " & "[" & DriveName & "]" & " ：" '"FileSystem [C] ："



        ' FileSystemObjectのインスタンスを生成する
        objFSO = CreateObject("Scripting.FileSystemObject")
        ' ドライブオブジェクトに格納する
        objDrv = objFSO.GetDrive(DriveName)
        'HDD空き容量
        TextBoxMachS16.Text = Format(objDrv.FreeSpace / 1024 / 1024 / 1024, "#,0.0") & "GB" & " (" & Format(objDrv.TotalSize / 1024 / 1024 / 1024, "#,0.0") & "GB)"
        'ファイルシステム
        TextBoxMachS17.Text = objDrv.FileSystem.ToString
    End Sub
    ''' <summary>
    ''' Deletes any existing file first because FileMode.CreateNew throws when the file already
    ''' exists.
    ''' </summary>
    Private Sub Saving()

        If Dir$(SAVEINI, FileAttribute.Normal) <> "" Then
            Kill(SAVEINI)
        End If

        'ファイルをオープンする
        Dim fs As New FileStream(SAVEINI, FileMode.CreateNew, FileAccess.Write, FileShare.None)
        ' Encoding.Default matches the reader in LoadingA, so the Japanese labels round-trip in
        ' the same code page.
        Dim sw As New StreamWriter(fs, System.Text.Encoding.Default)

        sw.WriteLine("System Configuration" & ",")
        ' Each option row is label, value, then a trailing comma; because LoadingA joins lines
        ' without separators, the trailing comma keeps fields apart and puts the values at split
        ' positions 2, 4 and 6.
        sw.WriteLine("起動時に前回終了時の保存データを表示する。" & "," & CheckBox1.Checked.ToString & ",")
        sw.WriteLine("起動時に入力補助を表示する。" & "," & CheckBox2.Checked.ToString & ",")
        sw.WriteLine("起動時のウインドウ表示位置を前回終了位置にする。" & "," & CheckBox3.Checked.ToString & ",")
        ' The two filler rows add only empty fields after the three options.
        sw.WriteLine(",,")
        sw.WriteLine(",,")
        ' SavefileName001, DefaultSettingX/Y and KEY001 are rewritten as they stand, since the
        ' file was deleted above.
        sw.WriteLine(SavefileName001 & ",")
        sw.WriteLine(DefaultSettingX & "," & DefaultSettingY & ",")
        sw.WriteLine(KEY001 & ",,")

        sw.Flush()
        'ファイルをクローズする
        sw.Close()

    End Sub

#End Region

    ''' <summary>
    ''' When ErrorNo000 is set, the form closes and hides itself before any field is filled.
    ''' </summary>
    Private Sub Form8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ErrorNo000 = True Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub '終了
        End If
        TextBoxUser02.Text = UserID


        ' With a key already present, the key is shown and Button3, which opens Form9, is hidden.
        If UserKeyOn = True Then
            TextBoxUser04.Text = KEY001
            Button3.Visible = False
        End If
        Call Loading()
        Call LoadingA()
        ' This is a one-shot request to open on the second tab; clearing it means the next opening
        ' starts on the first tab.
        If MForm8TabControl1SelectedIndex1 = True Then
            TabControl1.SelectedIndex = 1
            MForm8TabControl1SelectedIndex1 = False
        End If


        ' Taken after all loading, so the position restored on closing is the one the form opened
        ' at.
        DefX = Me.Left
        DefY = Me.Top

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Saving()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without Saving, and the next load reads the file again, so unsaved check changes are
    ''' dropped.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        Dim MForm9 As New Form9

        ' Enabled before ShowDialog so its Tick, which ShowDialog's message loop keeps delivering,
        ' can show KEY001 as soon as UserKeyOn becomes true while Form9 is open.
        Timer1.Enabled = True

        MForm9.ShowDialog()
        MForm9.Dispose()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ErrorNo000 = True Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub '終了
        End If

        If UserKeyOn = True Then
            TextBoxUser04.Text = KEY001
        End If
    End Sub

    ''' <summary>
    ''' Joins every line into one string and splits it on commas; with the layout Saving writes,
    ''' "System Configuration,label1,True,label2,False,label3,True,..." yields values at indexes 2,
    ''' 4 and 6, each converted from "True" or "False". With no file, all three boxes are cleared.
    ''' </summary>
    Private Sub LoadingA()

        '終了時保存ファイル読み込み
        If Dir$(SAVEINI, FileAttribute.Normal) <> "" Then
            Dim Win1 As New System.IO.StreamReader(SAVEINI, Encoding.Default)
            Dim Dat As String = ""
            Dim DataList() As String

            Do While Win1.Peek <> -1
                Dat = Dat & (Win1.ReadLine())
            Loop

            'CSVファイル１行をカンマ区切りの配列に変換
            DataList = Dat.Split(",")

            CheckBox1.Checked = CType(DataList(2), Boolean)
            CheckBox2.Checked = CType(DataList(4), Boolean)
            CheckBox3.Checked = CType(DataList(6), Boolean)

            Win1.Close()

        Else
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False

        End If


    End Sub


    ''' <summary>
    ''' Outside the error case, the form is moved back to the position recorded at load before it
    ''' closes.
    ''' </summary>
    Private Sub Form8_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If ErrorNo000 = True Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub '終了
        End If

        Me.Left = DefX
        Me.Top = DefY

    End Sub
End Class

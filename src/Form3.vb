' Shows a three-tab picker over thirty slot files, ssv.s01 to ssv.s30 in the folder DIR00001, with
' ten slots on each tab. When the form loads and on every 500 ms timer tick, Checked enables a
' radio button only if its file exists. Checking a button sets fName and calls that tab's
' QSaveLock routine, which parses the first 17 comma-separated fields and shows them beside fixed
' label and unit columns. A tab's OK button maps the checked button to FnameVX, runs QLoad and
' then MFormLoad, and closes the form.
Imports System.ComponentModel
Imports System.IO

Public Class Form3

#Region "変数の宣言"
    ''' <summary>
    ''' Path of the slot that QLoad reads; only the three OK handlers set it. It starts as Nothing,
    ''' which VB's = treats as equal to "", so pressing OK before anything is assigned skips the
    ''' load.
    ''' </summary>
    Private FnameVX As String
    ''' <summary>
    ''' Path of the slot being previewed. Each CheckedChanged handler writes it just before calling
    ''' QSaveLock1, 2 or 3, and those routines read it.
    ''' </summary>
    Private fName As String
    ''' <summary>
    ''' Window position captured in Form3_Load and written back in Form3_Closing, so each showing
    ''' starts where the first load found the form.
    ''' </summary>
    Private DefX As Integer
    Private DefY As Integer
    ''' <summary>
    ''' Set True by QSaveLock1, 2 and 3 respectively once their tab has shown a file; nothing in
    ''' this class resets them to False.
    ''' </summary>
    Private SL001 As Boolean
    Private SL002 As Boolean
    Private SL003 As Boolean
#End Region

#Region "起動時"
    ''' <summary>
    ''' If ErrorNo000 is set, the form closes and hides without any setup. Otherwise it builds the
    ''' fixed columns, starts the clock timer, and then calls Checked before Loading. That order
    ''' means each button's Enabled state already reflects the files on disk when the saved
    ''' selection is restored. Setting Checked in Loading raises that button's CheckedChanged, which
    ''' fills the preview.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ErrorNo000 Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub
        End If
        ' Captured before anything else can move the form; Form3_Closing restores these values.
        DefX = Me.Left
        DefY = Me.Top
        ' On each tab the label column is centred, the symbol column is right-aligned so its "="
        ' signs sit next to the values, and the unit column is left-aligned. The value column
        ' (TextBox03, 08, 13) gets its alignment in the QSaveLock routines.
        TextBox01.TextAlign = HorizontalAlignment.Center
        TextBox02.TextAlign = HorizontalAlignment.Right
        TextBox04.TextAlign = HorizontalAlignment.Left
        TextBox06.TextAlign = HorizontalAlignment.Center
        TextBox07.TextAlign = HorizontalAlignment.Right
        TextBox09.TextAlign = HorizontalAlignment.Left
        TextBox11.TextAlign = HorizontalAlignment.Center
        TextBox12.TextAlign = HorizontalAlignment.Right
        TextBox14.TextAlign = HorizontalAlignment.Left
        ' The doubled vbCrLf pairs are row spacers, not decoration. A000 is row 1, A001 to A011
        ' are rows 3 to 13, A012 is row 15, and A013 to A018 are rows 17 to 22. The symbol, unit
        ' and value columns use the same row layout, so adding or removing a line here shifts
        ' every label against its value.
        TextBox01.Text = A000 + vbCrLf + vbCrLf + A001 + vbCrLf + A002 + vbCrLf + A003 + vbCrLf + A004 + vbCrLf + A005 + vbCrLf + A006 + vbCrLf + A007 + vbCrLf + A008 + vbCrLf + A009 + vbCrLf + A010 + vbCrLf + A011 + vbCrLf + vbCrLf + A012 + vbCrLf + vbCrLf + A013 + vbCrLf + A014 + vbCrLf + A015 + vbCrLf + A016 + vbCrLf + A017 + vbCrLf + A018
        ' Two leading blank rows put ":  D  =" on row 3. The eleven symbols fill rows 3 to 13,
        ' three blank rows follow, and L to YR fill rows 17 to 22. This matches the value column,
        ' where va(0) to va(10) land on rows 3 to 13 and va(11) to va(16) on rows 17 to 22.
        TextBox02.Text = vbCrLf + vbCrLf + ":  D  =" + vbCrLf + ":  φ =" + vbCrLf + ":  γ =" + vbCrLf + ":  C  =" + vbCrLf + ": ma =" + vbCrLf + ":  δ =" + vbCrLf + ":  K  =" + vbCrLf + ":  q  =" + vbCrLf + ":L[1]=" + vbCrLf + ":L[2]=" + vbCrLf + ":R[3]=" + vbCrLf + vbCrLf + vbCrLf + vbCrLf + ":  L  =" + vbCrLf + ":  I   =" + vbCrLf + ":  P  =" + vbCrLf + ": KH =" + vbCrLf + ": LR =" + vbCrLf + ": YR ="
        ' Units follow the same 22-row layout as the symbols. Rows with no unit (ma, K and KH) are
        ' left blank, so the remaining units stay on their rows.
        TextBox04.Text = vbCrLf + vbCrLf + "ｍ" + vbCrLf + "度" + vbCrLf + "kN/㎥" + vbCrLf + "kN/㎡" + vbCrLf + vbCrLf + "度" + vbCrLf + vbCrLf + "kN/㎡" + vbCrLf + "ｍ" + vbCrLf + "ｍ" + vbCrLf + "ｍ" + vbCrLf + vbCrLf + vbCrLf + vbCrLf + "ｍ" + vbCrLf + "度" + vbCrLf + "kN" + vbCrLf + vbCrLf + "ｍ" + vbCrLf + "ｍ"
        ' The second and third tabs reuse the first tab's label, symbol and unit text, so the
        ' three tabs differ only in their values and file sets.
        TextBox06.Text = TextBox01.Text
        TextBox07.Text = TextBox02.Text
        TextBox09.Text = TextBox04.Text
        TextBox11.Text = TextBox01.Text
        TextBox12.Text = TextBox02.Text
        TextBox14.Text = TextBox04.Text
        With TextBox1
            ' Now() becomes a string in the current culture when it is assigned to Text;
            ' Timer1_Tick refreshes it.
            .Text = Now()
            .TextAlign = HorizontalAlignment.Center
        End With
        With TextBox2
            .Text = Now()
            .TextAlign = HorizontalAlignment.Center
        End With
        With TextBox3
            .Text = Now()
            .TextAlign = HorizontalAlignment.Center
        End With
        ' A 500 ms interval makes both the clocks and the file-availability scan in Checked update
        ' about twice a second.
        With Timer1
            .Enabled = True
            .Interval = 500
        End With
        Checked()
        Loading()
    End Sub
#End Region

#Region "Loading"
    ''' <summary>
    ''' Restores the radio button and tab choice from the shared flag arrays. Flag n (1 to 30)
    ''' checks RadioButtonn. Within one container, WinForms radio buttons uncheck each other, so if
    ''' several flags there are true, the highest index stays checked. Checking a button raises its
    ''' CheckedChanged, which runs that tab's preview for its file.
    ''' </summary>
    Private Sub Loading()
        If MForm2RadioButtonChecked_(1) Then
            RadioButton01.Checked = True
        End If
        If MForm2RadioButtonChecked_(2) Then
            RadioButton02.Checked = True
        End If
        If MForm2RadioButtonChecked_(3) Then
            RadioButton03.Checked = True
        End If
        If MForm2RadioButtonChecked_(4) Then
            RadioButton04.Checked = True
        End If
        If MForm2RadioButtonChecked_(5) Then
            RadioButton05.Checked = True
        End If
        If MForm2RadioButtonChecked_(6) Then
            RadioButton06.Checked = True
        End If
        If MForm2RadioButtonChecked_(7) Then
            RadioButton07.Checked = True
        End If
        If MForm2RadioButtonChecked_(8) Then
            RadioButton08.Checked = True
        End If
        If MForm2RadioButtonChecked_(9) Then
            RadioButton09.Checked = True
        End If
        If MForm2RadioButtonChecked_(10) Then
            RadioButton10.Checked = True
        End If
        If MForm2RadioButtonChecked_(11) Then
            RadioButton11.Checked = True
        End If
        If MForm2RadioButtonChecked_(12) Then
            RadioButton12.Checked = True
        End If
        If MForm2RadioButtonChecked_(13) Then
            RadioButton13.Checked = True
        End If
        If MForm2RadioButtonChecked_(14) Then
            RadioButton14.Checked = True
        End If
        If MForm2RadioButtonChecked_(15) Then
            RadioButton15.Checked = True
        End If
        If MForm2RadioButtonChecked_(16) Then
            RadioButton16.Checked = True
        End If
        If MForm2RadioButtonChecked_(17) Then
            RadioButton17.Checked = True
        End If
        If MForm2RadioButtonChecked_(18) Then
            RadioButton18.Checked = True
        End If
        If MForm2RadioButtonChecked_(19) Then
            RadioButton19.Checked = True
        End If
        If MForm2RadioButtonChecked_(20) Then
            RadioButton20.Checked = True
        End If
        If MForm2RadioButtonChecked_(21) Then
            RadioButton21.Checked = True
        End If
        If MForm2RadioButtonChecked_(22) Then
            RadioButton22.Checked = True
        End If
        If MForm2RadioButtonChecked_(23) Then
            RadioButton23.Checked = True
        End If
        If MForm2RadioButtonChecked_(24) Then
            RadioButton24.Checked = True
        End If
        If MForm2RadioButtonChecked_(25) Then
            RadioButton25.Checked = True
        End If
        If MForm2RadioButtonChecked_(26) Then
            RadioButton26.Checked = True
        End If
        If MForm2RadioButtonChecked_(27) Then
            RadioButton27.Checked = True
        End If
        If MForm2RadioButtonChecked_(28) Then
            RadioButton28.Checked = True
        End If
        If MForm2RadioButtonChecked_(29) Then
            RadioButton29.Checked = True
        End If
        If MForm2RadioButtonChecked_(30) Then
            RadioButton30.Checked = True
        End If
        ' Tab flags are 1-based, while SelectedIndex is 0-based: flag 1 selects tab 0, flag 2 tab
        ' 1, flag 3 tab 2. If more than one is true, the later assignment wins.
        If Mform2TabControl1SelectedIndex_(1) Then
            TabControl1.SelectedIndex = 0
        End If
        If Mform2TabControl1SelectedIndex_(2) Then
            TabControl1.SelectedIndex = 1
        End If
        If Mform2TabControl1SelectedIndex_(3) Then
            TabControl1.SelectedIndex = 2
        End If
        ' Both arrays are cleared after use, so a later opening of the form does not repeat this
        ' restore unless the flags are set again. The arrays must reach index 30 and index 3, or
        ' these loops throw IndexOutOfRangeException. Index 0 is cleared but never read above.
        For i As Integer = 0 To 30
            MForm2RadioButtonChecked_(i) = False
        Next
        For i As Integer = 0 To 3
            Mform2TabControl1SelectedIndex_(i) = False
        Next
    End Sub
#End Region

#Region "Checked"
    ''' <summary>
    ''' Enables each radio button only when its slot file exists. Dir returns "" when nothing
    ''' matches the path with Normal attributes. Because the timer also calls this, a file created
    ''' or deleted while the form is open changes its button within about half a second. Disabling a
    ''' button does not clear its Checked state.
    ''' </summary>
    Private Sub Checked()
        ' Each block repeats the same test for a different slot number; a new slot needs its own
        ' block here, in its tab's OK handler and in a CheckedChanged handler.
        If Dir(DIR00001 + "\ssv.s01", FileAttribute.Normal) <> "" Then
            RadioButton01.Enabled = True
        Else
            RadioButton01.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s02", FileAttribute.Normal) <> "" Then
            RadioButton02.Enabled = True
        Else
            RadioButton02.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s03", FileAttribute.Normal) <> "" Then
            RadioButton03.Enabled = True
        Else
            RadioButton03.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s04", FileAttribute.Normal) <> "" Then
            RadioButton04.Enabled = True
        Else
            RadioButton04.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s05", FileAttribute.Normal) <> "" Then
            RadioButton05.Enabled = True
        Else
            RadioButton05.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s06", FileAttribute.Normal) <> "" Then
            RadioButton06.Enabled = True
        Else
            RadioButton06.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s07", FileAttribute.Normal) <> "" Then
            RadioButton07.Enabled = True
        Else
            RadioButton07.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s08", FileAttribute.Normal) <> "" Then
            RadioButton08.Enabled = True
        Else
            RadioButton08.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s09", FileAttribute.Normal) <> "" Then
            RadioButton09.Enabled = True
        Else
            RadioButton09.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s10", FileAttribute.Normal) <> "" Then
            RadioButton10.Enabled = True
        Else
            RadioButton10.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s11", FileAttribute.Normal) <> "" Then
            RadioButton11.Enabled = True
        Else
            RadioButton11.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s12", FileAttribute.Normal) <> "" Then
            RadioButton12.Enabled = True
        Else
            RadioButton12.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s13", FileAttribute.Normal) <> "" Then
            RadioButton13.Enabled = True
        Else
            RadioButton13.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s14", FileAttribute.Normal) <> "" Then
            RadioButton14.Enabled = True
        Else
            RadioButton14.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s15", FileAttribute.Normal) <> "" Then
            RadioButton15.Enabled = True
        Else
            RadioButton15.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s16", FileAttribute.Normal) <> "" Then
            RadioButton16.Enabled = True
        Else
            RadioButton16.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s17", FileAttribute.Normal) <> "" Then
            RadioButton17.Enabled = True
        Else
            RadioButton17.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s18", FileAttribute.Normal) <> "" Then
            RadioButton18.Enabled = True
        Else
            RadioButton18.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s19", FileAttribute.Normal) <> "" Then
            RadioButton19.Enabled = True
        Else
            RadioButton19.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s20", FileAttribute.Normal) <> "" Then
            RadioButton20.Enabled = True
        Else
            RadioButton20.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s21", FileAttribute.Normal) <> "" Then
            RadioButton21.Enabled = True
        Else
            RadioButton21.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s22", FileAttribute.Normal) <> "" Then
            RadioButton22.Enabled = True
        Else
            RadioButton22.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s23", FileAttribute.Normal) <> "" Then
            RadioButton23.Enabled = True
        Else
            RadioButton23.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s24", FileAttribute.Normal) <> "" Then
            RadioButton24.Enabled = True
        Else
            RadioButton24.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s25", FileAttribute.Normal) <> "" Then
            RadioButton25.Enabled = True
        Else
            RadioButton25.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s26", FileAttribute.Normal) <> "" Then
            RadioButton26.Enabled = True
        Else
            RadioButton26.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s27", FileAttribute.Normal) <> "" Then
            RadioButton27.Enabled = True
        Else
            RadioButton27.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s28", FileAttribute.Normal) <> "" Then
            RadioButton28.Enabled = True
        Else
            RadioButton28.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s29", FileAttribute.Normal) <> "" Then
            RadioButton29.Enabled = True
        Else
            RadioButton29.Enabled = False
        End If
        If Dir(DIR00001 + "\ssv.s30", FileAttribute.Normal) <> "" Then
            RadioButton30.Enabled = True
        Else
            RadioButton30.Enabled = False
        End If
    End Sub
#End Region

#Region "MForm3Load"
    ''' <summary>
    ''' Sets the shared MFO3A flag. The OK handlers call it right after QLoad whenever FnameVX is
    ''' non-empty, whether or not QLoad found the file.
    ''' </summary>
    Private Sub MFormLoad()
        MFO3A = True
    End Sub
#End Region

#Region "QLoad"
    ''' <summary>
    ''' Copies the fields of FnameVX into SlotValues(0) to SlotValues(220).
    ''' </summary>
    Private Sub QLoad()
        Dim aryValue As String()
        Dim rd As System.IO.StreamReader
        Dim data As String
        Dim i As Integer
        ' The file is checked again because it may have been removed since the last timer tick. If
        ' it is gone, SlotValues and SavefileName001 keep their old values.
        If Dir(FnameVX, FileAttribute.Normal) <> "" Then
            ' Decodes with Encoding.Default, so the files are expected in the platform's default
            ' encoding.
            rd = New System.IO.StreamReader(FnameVX, System.Text.Encoding.Default)
            data = ""
            ' Lines are joined with no separator, so a line break inside the file is simply
            ' removed. For example, "1.5,2" followed by "0,3" becomes "1.5,20,3", and the fields
            ' merge unless each line ends with a comma.
            Do While rd.Peek() <> -1
                data = data + rd.ReadLine()
            Loop
            ' Fields 0 to 220 are copied as raw strings, with no Val conversion as in the preview.
            ' The file must hold at least 221 comma-separated fields. With fewer, the index throws
            ' IndexOutOfRangeException after earlier slots have already been overwritten, and
            ' SavefileName001 is not updated.
            For i = 0 To 16
                aryValue = data.Split(",")
                SlotValues(i) = aryValue(i)
            Next
            For h As Integer = 17 To 220
                aryValue = data.Split(",")
                SlotValues(h) = aryValue(h)
            Next
            ' SavefileName001 changes only after all 221 fields have been copied.
            SavefileName001 = FnameVX
            rd.Close()
        End If
    End Sub
#End Region

#Region "Button01_Click"
    ''' <summary>
    ''' OK button for the first tab. It maps RadioButton01 to 10 onto ssv.s01 to s10; only the
    ''' checked button's test matches, so FnameVX ends as that file. If none of these is checked,
    ''' FnameVX keeps its previous value. The form closes in every case.
    ''' </summary>
    Private Sub Button01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button01.Click
        If RadioButton01.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s01"
        End If
        If RadioButton02.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s02"
        End If
        If RadioButton03.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s03"
        End If
        If RadioButton04.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s04"
        End If
        If RadioButton05.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s05"
        End If
        If RadioButton06.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s06"
        End If
        If RadioButton07.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s07"
        End If
        If RadioButton08.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s08"
        End If
        If RadioButton09.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s09"
        End If
        If RadioButton10.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s10"
        End If
        ' The empty Then branch means the load runs only when FnameVX is non-empty; Nothing also
        ' counts as empty here.
        If FnameVX = "" Then
        Else
            QLoad()
            MFormLoad()
        End If
        ' Closing raises Form3_Closing, which moves the window back to its loaded position.
        Me.Close()
    End Sub
#End Region

#Region "Button03_Click"
    ''' <summary>
    ''' OK button for the second tab. It works like Button01_Click but maps RadioButton11 to 20 onto
    ''' ssv.s11 to s20.
    ''' </summary>
    Private Sub Button03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button03.Click
        If RadioButton11.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s11"
        End If
        If RadioButton12.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s12"
        End If
        If RadioButton13.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s13"
        End If
        If RadioButton14.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s14"
        End If
        If RadioButton15.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s15"
        End If
        If RadioButton16.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s16"
        End If
        If RadioButton17.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s17"
        End If
        If RadioButton18.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s18"
        End If
        If RadioButton19.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s19"
        End If
        If RadioButton20.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s20"
        End If
        If FnameVX = "" Then
        Else
            QLoad()
            MFormLoad()
        End If
        Me.Close()
    End Sub
#End Region

#Region "Button05_Click"
    ''' <summary>
    ''' OK button for the third tab. It works like Button01_Click but maps RadioButton21 to 30 onto
    ''' ssv.s21 to s30.
    ''' </summary>
    Private Sub Button05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button05.Click
        If RadioButton21.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s21"
        End If
        If RadioButton22.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s22"
        End If
        If RadioButton23.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s23"
        End If
        If RadioButton24.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s24"
        End If
        If RadioButton25.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s25"
        End If
        If RadioButton26.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s26"
        End If
        If RadioButton27.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s27"
        End If
        If RadioButton28.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s28"
        End If
        If RadioButton29.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s29"
        End If
        If RadioButton30.Checked = True Then
            FnameVX = DIR00001 + "\ssv.s30"
        End If
        If FnameVX = "" Then
        Else
            QLoad()
            MFormLoad()
        End If
        Me.Close()
    End Sub
#End Region

#Region "QSaveLock"
    ''' <summary>
    ''' Preview for the first tab. It reads fName, takes fields 0 to 16 and writes them into
    ''' TextBox03 on rows 3 to 13 and 17 to 22, matching the label columns. It also shows the file's
    ''' last write time in TextBox05. A missing file clears both boxes, so the previous slot's
    ''' values are not left showing.
    ''' </summary>
    Private Sub QSaveLock1()
        Dim aryValue As String()
        Dim rd As System.IO.StreamReader
        Dim data As String
        Dim i As Integer
        ' Dim va(16) gives indices 0 to 16, which is 17 values, one for each symbol row.
        Dim va(16) As Double
        If Dir(fName, FileAttribute.Normal) <> "" Then
            rd = New System.IO.StreamReader(fName, System.Text.Encoding.Default)
            data = ""
            Do While rd.Peek() <> -1
                ' As in QLoad, lines are concatenated without a separator before splitting, so the
                ' field positions match those QLoad uses.
                data = data + rd.ReadLine()
            Loop
            aryValue = data.Split(",")
            For i = 0 To 16
                ' Val reads the leading numeric part and yields 0 for text with none. For example,
                ' Val("12.5kN") is 12.5 and Val("abc") is 0, so a bad field shows 0 instead of
                ' failing. A file with fewer than 17 fields throws here.
                va(i) = Val(aryValue(i))
            Next
            With TextBox03
                .TextAlign = HorizontalAlignment.Right
                ' "##0.##0" keeps at least one integer digit and pads the fraction to three
                ' places, so 12.5 shows as 12.500. The two leading vbCrLf and the three extra ones
                ' after va(10) put the values on the same rows as the symbols.
                .Text = vbCrLf + vbCrLf + Format(va(0), "##0.##0") + vbCrLf + Format(va(1), "##0.##0") + vbCrLf + Format(va(2), "##0.##0") + vbCrLf + Format(va(3), "##0.##0") + vbCrLf + Format(va(4), "##0.##0") + vbCrLf + Format(va(5), "##0.##0") + vbCrLf + Format(va(6), "##0.##0") + vbCrLf + Format(va(7), "##0.##0") + vbCrLf + Format(va(8), "##0.##0") + vbCrLf + Format(va(9), "##0.##0") + vbCrLf + Format(va(10), "##0.##0") + vbCrLf + vbCrLf + vbCrLf + vbCrLf + Format(va(11), "##0.##0") + vbCrLf + Format(va(12), "##0.##0") + vbCrLf + Format(va(13), "##0.##0") + vbCrLf + Format(va(14), "##0.##0") + vbCrLf + Format(va(15), "##0.##0") + vbCrLf + Format(va(16), "##0.##0")
            End With
            With TextBox05
                .TextAlign = HorizontalAlignment.Center
                ' GetLastWriteTime returns local time, which is converted to text in the current
                ' culture when it is appended to the label.
                .Text = "ファイルの更新日時：" + File.GetLastWriteTime(fName)
            End With
            rd.Close()
            ' Set only on a successful read; the Else branch leaves it as it was.
            SL001 = True
        Else
            TextBox03.Clear()
            TextBox05.Clear()
        End If
    End Sub
#End Region

#Region "RadoioButton"
#Region "Page01"
    ''' <summary>
    ''' CheckedChanged fires when a button is cleared as well as when it is checked, and this
    ''' handler does not test Checked. Switching buttons therefore runs the preview for both files,
    ''' and the boxes show whichever ran last. All ten handlers on this tab share QSaveLock1 and
    ''' differ only in the slot number.
    ''' </summary>
    Private Sub RadioButton01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton01.CheckedChanged
        fName = DIR00001 + "\ssv.s01"
        QSaveLock1()
    End Sub
    Private Sub RadioButton02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton02.CheckedChanged
        fName = DIR00001 + "\ssv.s02"
        QSaveLock1()
    End Sub
    Private Sub RadioButton03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton03.CheckedChanged
        fName = DIR00001 + "\ssv.s03"
        QSaveLock1()
    End Sub
    Private Sub RadioButton04_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton04.CheckedChanged
        fName = DIR00001 + "\ssv.s04"
        QSaveLock1()
    End Sub
    Private Sub RadioButton05_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton05.CheckedChanged
        fName = DIR00001 + "\ssv.s05"
        QSaveLock1()
    End Sub
    Private Sub RadioButton06_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton06.CheckedChanged
        fName = DIR00001 + "\ssv.s06"
        QSaveLock1()
    End Sub
    Private Sub RadioButton07_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton07.CheckedChanged
        fName = DIR00001 + "\ssv.s07"
        QSaveLock1()
    End Sub
    Private Sub RadioButton08_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton08.CheckedChanged
        fName = DIR00001 + "\ssv.s08"
        QSaveLock1()
    End Sub
    Private Sub RadioButton09_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton09.CheckedChanged
        fName = DIR00001 + "\ssv.s09"
        QSaveLock1()
    End Sub
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        fName = DIR00001 + "\ssv.s10"
        QSaveLock1()
    End Sub
#End Region

#Region "Page02"
    ''' <summary>
    ''' Same as QSaveLock1 but writes to the second tab's value and timestamp boxes (TextBox08,
    ''' TextBox10) and sets SL002. A change to the row layout or format must be made in all three
    ''' routines.
    ''' </summary>
    Private Sub QSaveLock2()
        Dim aryValue As String()
        Dim rd As System.IO.StreamReader
        Dim data As String
        Dim i As Integer
        Dim va(16) As Double
        If Dir(fName, FileAttribute.Normal) <> "" Then
            rd = New System.IO.StreamReader(fName, System.Text.Encoding.Default)
            data = ""
            Do While rd.Peek() <> -1
                data = data + rd.ReadLine()
            Loop
            aryValue = data.Split(",")
            For i = 0 To 16
                va(i) = Val(aryValue(i))
            Next
            With TextBox08
                .TextAlign = HorizontalAlignment.Right
                .Text = vbCrLf + vbCrLf + Format(va(0), "##0.##0") + vbCrLf + Format(va(1), "##0.##0") + vbCrLf + Format(va(2), "##0.##0") + vbCrLf + Format(va(3), "##0.##0") + vbCrLf + Format(va(4), "##0.##0") + vbCrLf + Format(va(5), "##0.##0") + vbCrLf + Format(va(6), "##0.##0") + vbCrLf + Format(va(7), "##0.##0") + vbCrLf + Format(va(8), "##0.##0") + vbCrLf + Format(va(9), "##0.##0") + vbCrLf + Format(va(10), "##0.##0") + vbCrLf + vbCrLf + vbCrLf + vbCrLf + Format(va(11), "##0.##0") + vbCrLf + Format(va(12), "##0.##0") + vbCrLf + Format(va(13), "##0.##0") + vbCrLf + Format(va(14), "##0.##0") + vbCrLf + Format(va(15), "##0.##0") + vbCrLf + Format(va(16), "##0.##0")
            End With
            With TextBox10
                .TextAlign = HorizontalAlignment.Center
                .Text = "ファイルの更新日時：" + File.GetLastWriteTime(fName)
            End With
            rd.Close()
            SL002 = True
        Else
            TextBox08.Clear()
            TextBox10.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Second-tab handlers pair RadioButton11 to 20 with ssv.s11 to s20 and share QSaveLock2.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        fName = DIR00001 + "\ssv.s11"
        QSaveLock2()
    End Sub
    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        fName = DIR00001 + "\ssv.s12"
        QSaveLock2()
    End Sub
    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        fName = DIR00001 + "\ssv.s13"
        QSaveLock2()
    End Sub
    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        fName = DIR00001 + "\ssv.s14"
        QSaveLock2()
    End Sub
    Private Sub RadioButton15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        fName = DIR00001 + "\ssv.s15"
        QSaveLock2()
    End Sub
    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.CheckedChanged
        fName = DIR00001 + "\ssv.s16"
        QSaveLock2()
    End Sub
    Private Sub RadioButton17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.CheckedChanged
        fName = DIR00001 + "\ssv.s17"
        QSaveLock2()
    End Sub
    Private Sub RadioButton18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.CheckedChanged
        fName = DIR00001 + "\ssv.s18"
        QSaveLock2()
    End Sub
    Private Sub RadioButton19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.CheckedChanged
        fName = DIR00001 + "\ssv.s19"
        QSaveLock2()
    End Sub
    Private Sub RadioButton20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.CheckedChanged
        fName = DIR00001 + "\ssv.s20"
        QSaveLock2()
    End Sub
#End Region

#Region "Page03"
    ''' <summary>
    ''' Same as QSaveLock1 but writes to the third tab's value and timestamp boxes (TextBox13,
    ''' TextBox15) and sets SL003.
    ''' </summary>
    Private Sub QSaveLock3()
        Dim aryValue As String()
        Dim rd As System.IO.StreamReader
        Dim data As String
        Dim i As Integer
        Dim va(16) As Double
        If Dir(fName, FileAttribute.Normal) <> "" Then
            rd = New System.IO.StreamReader(fName, System.Text.Encoding.Default)
            data = ""
            Do While rd.Peek() <> -1
                data = data + rd.ReadLine()
            Loop
            aryValue = data.Split(",")
            For i = 0 To 16
                va(i) = Val(aryValue(i))
            Next
            With TextBox13
                .TextAlign = HorizontalAlignment.Right
                .Text = vbCrLf + vbCrLf + Format(va(0), "##0.##0") + vbCrLf + Format(va(1), "##0.##0") + vbCrLf + Format(va(2), "##0.##0") + vbCrLf + Format(va(3), "##0.##0") + vbCrLf + Format(va(4), "##0.##0") + vbCrLf + Format(va(5), "##0.##0") + vbCrLf + Format(va(6), "##0.##0") + vbCrLf + Format(va(7), "##0.##0") + vbCrLf + Format(va(8), "##0.##0") + vbCrLf + Format(va(9), "##0.##0") + vbCrLf + Format(va(10), "##0.##0") + vbCrLf + vbCrLf + vbCrLf + vbCrLf + Format(va(11), "##0.##0") + vbCrLf + Format(va(12), "##0.##0") + vbCrLf + Format(va(13), "##0.##0") + vbCrLf + Format(va(14), "##0.##0") + vbCrLf + Format(va(15), "##0.##0") + vbCrLf + Format(va(16), "##0.##0")
            End With
            With TextBox15
                .TextAlign = HorizontalAlignment.Center
                .Text = "ファイルの更新日時：" + File.GetLastWriteTime(fName)
            End With
            rd.Close()
            SL003 = True
        Else
            TextBox13.Clear()
            TextBox15.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Third-tab handlers pair RadioButton21 to 30 with ssv.s21 to s30 and share QSaveLock3.
    ''' </summary>
    Private Sub RadioButton21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.CheckedChanged
        fName = DIR00001 + "\ssv.s21"
        QSaveLock3()
    End Sub
    Private Sub RadioButton22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.CheckedChanged
        fName = DIR00001 + "\ssv.s22"
        QSaveLock3()
    End Sub
    Private Sub RadioButton23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton23.CheckedChanged
        fName = DIR00001 + "\ssv.s23"
        QSaveLock3()
    End Sub
    Private Sub RadioButton24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton24.CheckedChanged
        fName = DIR00001 + "\ssv.s24"
        QSaveLock3()
    End Sub
    Private Sub RadioButton25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton25.CheckedChanged
        fName = DIR00001 + "\ssv.s25"
        QSaveLock3()
    End Sub
    Private Sub RadioButton26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton26.CheckedChanged
        fName = DIR00001 + "\ssv.s26"
        QSaveLock3()
    End Sub
    Private Sub RadioButton27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton27.CheckedChanged
        fName = DIR00001 + "\ssv.s27"
        QSaveLock3()
    End Sub
    Private Sub RadioButton28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton28.CheckedChanged
        fName = DIR00001 + "\ssv.s28"
        QSaveLock3()
    End Sub
    Private Sub RadioButton29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton29.CheckedChanged
        fName = DIR00001 + "\ssv.s29"
        QSaveLock3()
    End Sub
    Private Sub RadioButton30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton30.CheckedChanged
        fName = DIR00001 + "\ssv.s30"
        QSaveLock3()
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' One handler serves the cancel buttons of all three tabs. It closes without touching FnameVX,
    ''' SlotValues or MFO3A.
    ''' </summary>
    Private Sub Button02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button02.Click, Button04.Click, Button06.Click
        Me.Close()
    End Sub


#Region "Timer1_Tick"
    ''' <summary>
    ''' Each tick first checks ErrorNo000, as the load and close handlers do, so the form shuts down
    ''' once that flag is raised. It then rescans the slot files and refreshes the three clocks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ErrorNo000 Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub
        End If
        ' Rescanning here keeps the Enabled state of the radio buttons in step with files that
        ' appear or disappear while the form is open.
        Checked()
        TextBox1.Text = Now()
        TextBox2.Text = Now()
        TextBox3.Text = Now()
    End Sub
#End Region

#Region "Form3_Closing"
    ''' <summary>
    ''' Puts the form back at the position captured in Form3_Load, so a window the user moved
    ''' reopens at its original place. When ErrorNo000 is set, the handler exits before restoring
    ''' the position.
    ''' </summary>
    Private Sub Form3_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If ErrorNo000 Then
            Me.Close()
            Me.Enabled = False
            Me.Hide()
            Me.Visible = False
            Exit Sub
        End If
        ' Runs only when ErrorNo000 is not set.
        Me.Left = DefX
        Me.Top = DefY
    End Sub
#End Region

End Class

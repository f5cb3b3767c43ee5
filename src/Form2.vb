''' <summary>
''' Saves a snapshot of shared calculation values into one of thirty numbered slot files (ssv.s01 to
''' ssv.s30) under DIR00001, split across three tabs of ten radio buttons each, and previews what a
''' slot already holds. On load, the form copies seventeen shared scalars into SaveValues and builds
''' three aligned columns per tab: names, symbols and units. It then creates the folder if needed,
''' starts a clock timer and restores any radio or tab selection requested through shared flag
''' arrays. Checking a radio sets fName and runs that tab's QSaveLockN, which reads the file's first
''' seventeen fields into a local array and shows them beside the labels. A tab's save button picks
''' FnameVX from its checked radio, calls QSave and closes. The shared ErrorNo000 flag closes the
''' form from Load, Tick or Closing.
''' </summary>
Public Class Form2
	''' <summary>
	''' Path that QSave writes. It is set only by the three save-button handlers, and stays Nothing
	''' (which VB compares equal to "") when no radio of the clicked tab is checked, so nothing is
	''' saved.
	''' </summary>
	Dim FnameVX As String
	''' <summary>
	''' Seventeen values (indexes 0 to 16), taken once in Form2_Load. QSave writes them in this
	''' order, and the previews read the same first seventeen fields back by position.
	''' </summary>
	Dim SaveValues(16) As Double
	''' <summary>
	''' Slot file being previewed. Each radio handler sets it immediately before calling its
	''' QSaveLockN, which reads it.
	''' </summary>
	Dim fName As String
	''' <summary>
	''' Window position captured in Form2_Load and written back in Form2_Closing.
	''' </summary>
	Dim DefX As Integer
	Dim DefY As Integer
	''' <summary>
	''' Each of these flags is set True by QSaveLock1, 2 or 3 respectively, after that preview has
	''' read an existing file.
	''' </summary>
	Dim SL001 As Boolean
	Dim SL002 As Boolean
	Dim SL003 As Boolean

	Public Sub New()
		MyBase.New()

		' この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

	Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' When the shared error flag is already set, the form closes at once and skips all setup
		' below.
		If ErrorNo000 = True Then
			Call Me.Close()
			Me.Enabled = False
			Me.Hide()
			Me.Visible = False
			Exit Sub
		End If
		' Records the opening position so Form2_Closing can put the window back there.
		DefX = Me.Left
		DefY = Me.Top
		' Each tab has three columns, and every column's Nth line belongs to the same row: names
		' centred, symbols right-aligned (so they sit next to the values) and units left-aligned.
		TextBox01.TextAlign = HorizontalAlignment.Center
		TextBox02.TextAlign = HorizontalAlignment.Right
		TextBox04.TextAlign = HorizontalAlignment.Left
		TextBox06.TextAlign = HorizontalAlignment.Center
		TextBox07.TextAlign = HorizontalAlignment.Right
		TextBox09.TextAlign = HorizontalAlignment.Left
		TextBox11.TextAlign = HorizontalAlignment.Center
		TextBox12.TextAlign = HorizontalAlignment.Right
		TextBox14.TextAlign = HorizontalAlignment.Left

		' Fixes the save layout. Index order here is the field order in the file and the row order
		' of the preview. Reordering breaks files already saved.
		SaveValues(0) = D
		SaveValues(1) = A
		SaveValues(2) = U
		SaveValues(3) = C
		SaveValues(4) = Q
		SaveValues(5) = T
		SaveValues(6) = K
		SaveValues(7) = Q11
		SaveValues(8) = L11
		SaveValues(9) = L22
		SaveValues(10) = R33
		SaveValues(11) = L
		SaveValues(12) = I
		SaveValues(13) = P
		SaveValues(14) = S
		SaveValues(15) = LR
		SaveValues(16) = YR

		' Twenty-two rows, matching TextBox02, TextBox04 and the preview text line for line. Row 1
		' is A000, row 2 is blank, rows 3–13 are A001–A011, row 14 is blank, row 15 is A012, row
		' 16 is blank, and rows 17–22 are A013–A018. The values therefore sit on rows 3–13
		' (indexes 0–10) and rows 17–22 (indexes 11–16).
		TextBox01.Text = A000 & vbNewLine & vbNewLine & A001 & vbNewLine & A002 & vbNewLine & A003 & vbNewLine & A004 _
		 & vbNewLine & A005 & vbNewLine & A006 & vbNewLine & A007 & vbNewLine & A008 & vbNewLine & A009 & vbNewLine & A010 _
		 & vbNewLine & A011 & vbNewLine & vbNewLine & A012 & vbNewLine & vbNewLine & A013 & vbNewLine & A014 & vbNewLine & A015 _
		 & vbNewLine & A016 & vbNewLine & A017 & vbNewLine & A018
		' Two leading blank lines, eleven symbols (rows 3–13), three blank rows (14–16), then six
		' symbols (rows 17–22). This is the same shape as the name column and the previews.
		TextBox02.Text = vbNewLine & vbNewLine & ":  D  =" & vbNewLine & ":  φ =" & vbNewLine & ":  γ =" & vbNewLine & ":  C  =" _
		 & vbNewLine & ": ma =" & vbNewLine & ":  δ =" & vbNewLine & ":  K  =" & vbNewLine & ":  q  =" & vbNewLine & ":L[1]=" _
		 & vbNewLine & ":L[2]=" & vbNewLine & ":R[3]=" & vbNewLine & vbNewLine & vbNewLine & vbNewLine & _
		 ":  L  =" & vbNewLine & ":  I   =" & vbNewLine & ":  P  =" & vbNewLine & ": KH =" & vbNewLine & ": LR =" & vbNewLine & ": YR ="
		' Units by row. Blank lines stand in for symbols without a unit: row 7 (ma), row 9 (K) and
		' row 20 (KH) are empty. Adding a unit line without a matching blank shifts every later
		' unit up one row.
		TextBox04.Text = vbNewLine & vbNewLine & "ｍ" & vbNewLine & "度" & vbNewLine & "kN/㎥" & vbNewLine & "kN/㎡" & _
		  vbNewLine & vbNewLine & "度" & vbNewLine & vbNewLine & "kN/㎡" & vbNewLine & "ｍ" & vbNewLine & "ｍ" & vbNewLine _
		 & "ｍ" & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "ｍ" & vbNewLine & "度" & vbNewLine & "kN" & vbNewLine _
		  & vbNewLine & "ｍ" & vbNewLine & "ｍ"

		' The second and third tabs reuse the first tab's three columns, so only the preview boxes
		' differ between tabs.
		TextBox06.Text = TextBox01.Text
		TextBox07.Text = TextBox02.Text
		TextBox09.Text = TextBox04.Text
		TextBox11.Text = TextBox01.Text
		TextBox12.Text = TextBox02.Text
		TextBox14.Text = TextBox04.Text

		' Dir with vbDirectory returns "" when the folder is absent. Creating it here lets QSave
		' open a new file under it without failing on a missing path.
		If (Dir(DIR00001, vbDirectory) = "") Then
			MkDir(DIR00001)
		End If
		' One clock per tab, so the current time shows whichever tab is open. Timer1 refreshes all
		' three.
		With TextBox1
			.Text = CStr(Now)
			.TextAlign = HorizontalAlignment.Center
		End With
		With TextBox2
			.Text = CStr(Now)
			.TextAlign = HorizontalAlignment.Center
		End With
		With TextBox3
			.Text = CStr(Now)
			.TextAlign = HorizontalAlignment.Center
		End With
		With Timer1
			.Enabled = True
			.Interval = 500
		End With
		' Runs after the columns are built. Checking a radio here fires its CheckedChanged
		' handler, so a restored selection also shows its preview straight away.
		Call Loading()
	End Sub
	''' <summary>
	''' Applies selection requests left in shared flag arrays, then clears them. Radio flags 1–30
	''' map to RadioButton01–30, and tab flags 1–3 map to SelectedIndex 0–2. Index 0 of each array
	''' is cleared but never tested.
	''' </summary>
	Private Sub Loading()
		If MForm2RadioButtonChecked_(1) = True Then RadioButton01.Checked = True
		If MForm2RadioButtonChecked_(2) = True Then RadioButton02.Checked = True
		If MForm2RadioButtonChecked_(3) = True Then RadioButton03.Checked = True
		If MForm2RadioButtonChecked_(4) = True Then RadioButton04.Checked = True
		If MForm2RadioButtonChecked_(5) = True Then RadioButton05.Checked = True
		If MForm2RadioButtonChecked_(6) = True Then RadioButton06.Checked = True
		If MForm2RadioButtonChecked_(7) = True Then RadioButton07.Checked = True
		If MForm2RadioButtonChecked_(8) = True Then RadioButton08.Checked = True
		If MForm2RadioButtonChecked_(9) = True Then RadioButton09.Checked = True
		If MForm2RadioButtonChecked_(10) = True Then RadioButton10.Checked = True
		If MForm2RadioButtonChecked_(11) = True Then RadioButton11.Checked = True
		If MForm2RadioButtonChecked_(12) = True Then RadioButton12.Checked = True
		If MForm2RadioButtonChecked_(13) = True Then RadioButton13.Checked = True
		If MForm2RadioButtonChecked_(14) = True Then RadioButton14.Checked = True
		If MForm2RadioButtonChecked_(15) = True Then RadioButton15.Checked = True
		If MForm2RadioButtonChecked_(16) = True Then RadioButton16.Checked = True
		If MForm2RadioButtonChecked_(17) = True Then RadioButton17.Checked = True
		If MForm2RadioButtonChecked_(18) = True Then RadioButton18.Checked = True
		If MForm2RadioButtonChecked_(19) = True Then RadioButton19.Checked = True
		If MForm2RadioButtonChecked_(20) = True Then RadioButton20.Checked = True
		If MForm2RadioButtonChecked_(21) = True Then RadioButton21.Checked = True
		If MForm2RadioButtonChecked_(22) = True Then RadioButton22.Checked = True
		If MForm2RadioButtonChecked_(23) = True Then RadioButton23.Checked = True
		If MForm2RadioButtonChecked_(24) = True Then RadioButton24.Checked = True
		If MForm2RadioButtonChecked_(25) = True Then RadioButton25.Checked = True
		If MForm2RadioButtonChecked_(26) = True Then RadioButton26.Checked = True
		If MForm2RadioButtonChecked_(27) = True Then RadioButton27.Checked = True
		If MForm2RadioButtonChecked_(28) = True Then RadioButton28.Checked = True
		If MForm2RadioButtonChecked_(29) = True Then RadioButton29.Checked = True
		If MForm2RadioButtonChecked_(30) = True Then RadioButton30.Checked = True

		' Chooses which tab is showing. The slot radios set above keep their state on the tabs
		' that are hidden.
		If Mform2TabControl1SelectedIndex_(1) = True Then TabControl1.SelectedIndex = 0
		If Mform2TabControl1SelectedIndex_(2) = True Then TabControl1.SelectedIndex = 1
		If Mform2TabControl1SelectedIndex_(3) = True Then TabControl1.SelectedIndex = 2

		Dim i As Integer
		' Resets every flag after use, so a request applies to this opening only. The next opening
		' starts with no preselection unless the flags are set again.
		For i = 0 To 30
			MForm2RadioButtonChecked_(i) = False
		Next
		For i = 0 To 3
			Mform2TabControl1SelectedIndex_(i) = False
		Next
	End Sub


	''' <summary>
	''' Deletes any existing slot file first because FileMode.CreateNew throws if the file exists.
	''' It then writes one unbroken line of comma-terminated values in the system default encoding:
	''' 17 from SaveValues followed by 51 each from T_, G_, E_ and Y_. That makes 17 + 4 × 51 = 221
	''' fields, so splitting on commas yields 222 pieces, the last one empty.
	''' </summary>
	Private Sub QSave()
		If (Dir(FnameVX) <> "") Then Kill(FnameVX)
		Dim fs As New IO.FileStream(FnameVX, IO.FileMode.CreateNew, IO.FileAccess.Write, IO.FileShare.None)
		Dim sw As New IO.StreamWriter(fs, System.Text.Encoding.Default)
		Dim i As Integer
		' Positions 0–16 are the seventeen scalars. They are the only fields the previews read
		' back.
		For i = 0 To 16
			sw.Write(CStr(SaveValues(i)) & ",")
		Next
		' Each shared array is written as indexes 0 to 50, so each array needs at least 51
		' elements.
		For i = 0 To 50
			sw.Write(CStr(T_(i)) & ",")
		Next
		For i = 0 To 50
			sw.Write(CStr(G_(i)) & ",")
		Next
		For i = 0 To 50
			sw.Write(CStr(E_(i)) & ",")
		Next
		For i = 0 To 50
			sw.Write(CStr(Y_(i)) & ",")
		Next
		' Publishes the path just written through a shared variable for use outside this form.
		SavefileName001 = FnameVX
		' Flushing and then closing the writer pushes the buffered text to disk and releases the
		' file.
		sw.Flush()
		sw.Close()
	End Sub

	''' <summary>
	''' Save button for the first tab. Only RadioButton01–10 are tested, so a checked radio on
	''' another tab has no effect here. The form closes whether or not anything was saved.
	''' </summary>
	Private Sub Button01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button01.Click
		If RadioButton01.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s01"
		End If
		If RadioButton02.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s02"
		End If
		If RadioButton03.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s03"
		End If
		If RadioButton04.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s04"
		End If
		If RadioButton05.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s05"
		End If
		If RadioButton06.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s06"
		End If
		If RadioButton07.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s07"
		End If
		If RadioButton08.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s08"
		End If
		If RadioButton09.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s09"
		End If
		If RadioButton10.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s10"
		End If

		' An empty path means no slot was picked on this tab. In that case the save is skipped and
		' the form simply closes.
		If (FnameVX = "") Then
		Else
			Call QSave()
		End If
		Call Me.Close()
	End Sub

	''' <summary>
	''' Save button for the second tab, which covers slots s11 to s20 and otherwise behaves like
	''' Button01_Click.
	''' </summary>
	Private Sub Button03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button03.Click
		If RadioButton11.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s11"
		End If
		If RadioButton12.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s12"
		End If
		If RadioButton13.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s13"
		End If
		If RadioButton14.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s14"
		End If
		If RadioButton15.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s15"
		End If
		If RadioButton16.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s16"
		End If
		If RadioButton17.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s17"
		End If
		If RadioButton18.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s18"
		End If
		If RadioButton19.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s19"
		End If
		If RadioButton20.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s20"
		End If

		If (FnameVX = "") Then
		Else
			Call QSave()
		End If
		Call Me.Close()
	End Sub

	''' <summary>
	''' Save button for the third tab, which covers slots s21 to s30 and otherwise behaves like
	''' Button01_Click.
	''' </summary>
	Private Sub Button05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button05.Click
		If RadioButton21.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s21"
		End If
		If RadioButton22.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s22"
		End If
		If RadioButton23.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s23"
		End If
		If RadioButton24.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s24"
		End If
		If RadioButton25.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s25"
		End If
		If RadioButton26.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s26"
		End If
		If RadioButton27.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s27"
		End If
		If RadioButton28.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s28"
		End If
		If RadioButton29.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s29"
		End If
		If RadioButton30.Checked = True Then
			FnameVX = DIR00001 & "\ssv.s30"
		End If

		If (FnameVX = "") Then
		Else
			Call QSave()
		End If
		Call Me.Close()
	End Sub

	''' <summary>
	''' Preview for the first tab. It reads the whole of fName, splits it on commas and formats the
	''' first seventeen fields into TextBox03 using the same 22-row layout as the label columns. A
	''' file written by QSave always has those seventeen fields.
	''' </summary>
	Private Sub QSaveLock1()
		' A local array of its own, so previewing a slot never overwrites the current values that
		' QSave writes.
		Dim SavedValues(16) As Double
		If (Dir(fName) <> "") Then
			Dim i As Integer
			Dim sr As System.IO.StreamReader
			sr = New System.IO.StreamReader(fName, System.Text.Encoding.Default)
			Dim sreadAll As String
			sreadAll = ""
			' ReadLine drops line breaks, and the pieces are joined with nothing between them. Any
			' line break in the file is therefore dropped rather than treated as a separator.
			While sr.Peek() <> -1
				sreadAll = sreadAll & sr.ReadLine()
			End While
			Dim split As String() = sreadAll.Split(New Char() {","c})
			For i = 0 To 16
				' Val parses the leading number with '.' as the decimal point and gives 0 for text
				' that does not start with a number.
				SavedValues(i) = Val(split(i))
			Next
			TextBox03.TextAlign = HorizontalAlignment.Right
			' The format "##0.##0" always shows three decimals and at least one integer digit. For
			' example, 12.3456 shows as "12.346" and 0.5 shows as "0.500". The three extra line
			' breaks after index 10 produce the blank rows 14–16.
			TextBox03.Text = vbNewLine & vbNewLine & Format$(SavedValues(0), "##0.##0") & vbNewLine _
				& Format$(SavedValues(1), "##0.##0") & vbNewLine & Format$(SavedValues(2), "##0.##0") & vbNewLine _
				& Format$(SavedValues(3), "##0.##0") & vbNewLine & Format$(SavedValues(4), "##0.##0") & vbNewLine _
				& Format$(SavedValues(5), "##0.##0") & vbNewLine & Format$(SavedValues(6), "##0.##0") & vbNewLine _
				& Format$(SavedValues(7), "##0.##0") & vbNewLine & Format$(SavedValues(8), "##0.##0") & vbNewLine _
				& Format$(SavedValues(9), "##0.##0") & vbNewLine & Format$(SavedValues(10), "##0.##0") & vbNewLine _
				& vbNewLine & vbNewLine & vbNewLine & Format$(SavedValues(11), "##0.##0") & vbNewLine _
				& Format$(SavedValues(12), "##0.##0") & vbNewLine & Format$(SavedValues(13), "##0.##0") & vbNewLine _
				& Format$(SavedValues(14), "##0.##0") & vbNewLine & Format$(SavedValues(15), "##0.##0") & vbNewLine _
				& Format$(SavedValues(16), "##0.##0")
			TextBox05.TextAlign = HorizontalAlignment.Center
			' Adds a Japanese caption ("file last modified:") followed by the file system's
			' last-write time for the slot.
			TextBox05.Text = "ファイルの更新日時：" + CStr(System.IO.File.GetLastWriteTime(fName))
			sr.Close()
			SL001 = True
		Else
			' A slot that has no file clears both boxes, so the previous slot's values do not
			' remain on screen.
			TextBox03.Clear()
			TextBox05.Clear()
		End If
	End Sub
	''' <summary>
	''' Raised whenever this button's Checked value changes, including when Loading restores a
	''' selection. The handler points fName at slot s01 and refreshes the first tab's preview.
	''' </summary>
	Private Sub RadioButton01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton01.CheckedChanged
		fName = DIR00001 & "\ssv.s01"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton02.CheckedChanged
		fName = DIR00001 & "\ssv.s02"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton03.CheckedChanged
		fName = DIR00001 & "\ssv.s03"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton04_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton04.CheckedChanged
		fName = DIR00001 & "\ssv.s04"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton05_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton05.CheckedChanged
		fName = DIR00001 & "\ssv.s05"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton06_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton06.CheckedChanged
		fName = DIR00001 & "\ssv.s06"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton07_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton07.CheckedChanged
		fName = DIR00001 & "\ssv.s07"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton08_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton08.CheckedChanged
		fName = DIR00001 & "\ssv.s08"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton09_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton09.CheckedChanged
		fName = DIR00001 & "\ssv.s09"
		Call QSaveLock1()
	End Sub

	Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
		fName = DIR00001 & "\ssv.s10"
		Call QSaveLock1()
	End Sub

	''' <summary>
	''' Preview for the second tab: the same steps as QSaveLock1, writing into TextBox08 and
	''' TextBox10.
	''' </summary>
	Private Sub QSaveLock2()
		' A local array, as in QSaveLock1, so the preview leaves the field used by QSave untouched.
		Dim SavedValues(16) As Double
		If (Dir(fName) <> "") Then
			Dim i As Integer
			Dim sr As System.IO.StreamReader
			sr = New System.IO.StreamReader(fName, System.Text.Encoding.Default)
			Dim sreadAll As String
			sreadAll = ""
			While sr.Peek() <> -1
				sreadAll = sreadAll & sr.ReadLine()
			End While
			Dim split As String() = sreadAll.Split(New Char() {","c})
			For i = 0 To 16
				SavedValues(i) = Val(split(i))
			Next

			TextBox08.TextAlign = HorizontalAlignment.Right
			TextBox08.Text = vbNewLine & vbNewLine & Format$(SavedValues(0), "##0.##0") & vbNewLine _
				& Format$(SavedValues(1), "##0.##0") & vbNewLine & Format$(SavedValues(2), "##0.##0") & vbNewLine _
				& Format$(SavedValues(3), "##0.##0") & vbNewLine & Format$(SavedValues(4), "##0.##0") & vbNewLine _
				& Format$(SavedValues(5), "##0.##0") & vbNewLine & Format$(SavedValues(6), "##0.##0") & vbNewLine _
				& Format$(SavedValues(7), "##0.##0") & vbNewLine & Format$(SavedValues(8), "##0.##0") & vbNewLine _
				& Format$(SavedValues(9), "##0.##0") & vbNewLine & Format$(SavedValues(10), "##0.##0") & vbNewLine _
				& vbNewLine & vbNewLine & vbNewLine & Format$(SavedValues(11), "##0.##0") & vbNewLine _
				& Format$(SavedValues(12), "##0.##0") & vbNewLine & Format$(SavedValues(13), "##0.##0") & vbNewLine _
				& Format$(SavedValues(14), "##0.##0") & vbNewLine & Format$(SavedValues(15), "##0.##0") & vbNewLine _
				& Format$(SavedValues(16), "##0.##0")
			TextBox10.TextAlign = HorizontalAlignment.Center
			TextBox10.Text = "ファイルの更新日時：" + CStr(System.IO.File.GetLastWriteTime(fName))
			sr.Close()
			SL002 = True
		Else
			TextBox08.Clear()
			TextBox10.Clear()
		End If
	End Sub
	''' <summary>
	''' Handlers 11 to 20 follow the same pattern, pairing each button with file s11 to s20 and
	''' refreshing the second tab's preview.
	''' </summary>
	Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
		fName = DIR00001 & "\ssv.s11"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
		fName = DIR00001 & "\ssv.s12"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
		fName = DIR00001 & "\ssv.s13"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
		fName = DIR00001 & "\ssv.s14"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
		fName = DIR00001 & "\ssv.s15"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.CheckedChanged
		fName = DIR00001 & "\ssv.s16"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.CheckedChanged
		fName = DIR00001 & "\ssv.s17"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.CheckedChanged
		fName = DIR00001 & "\ssv.s18"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.CheckedChanged
		fName = DIR00001 & "\ssv.s19"
		Call QSaveLock2()
	End Sub

	Private Sub RadioButton20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.CheckedChanged
		fName = DIR00001 & "\ssv.s20"
		Call QSaveLock2()
	End Sub

	''' <summary>
	''' Preview for the third tab: the same steps as QSaveLock1, writing into TextBox13 and
	''' TextBox15.
	''' </summary>
	Private Sub QSaveLock3()
		' A local array, as in QSaveLock1, so the preview leaves the field used by QSave untouched.
		Dim SavedValues(16) As Double
		If (Dir(fName) <> "") Then
			Dim i As Integer
			Dim sr As System.IO.StreamReader
			sr = New System.IO.StreamReader(fName, System.Text.Encoding.Default)
			Dim sreadAll As String
			sreadAll = ""
			While sr.Peek() <> -1
				sreadAll = sreadAll & sr.ReadLine()
			End While
			Dim split As String() = sreadAll.Split(New Char() {","c})
			For i = 0 To 16
				SavedValues(i) = Val(split(i))
			Next

			TextBox13.TextAlign = HorizontalAlignment.Right
			TextBox13.Text = vbNewLine & vbNewLine & Format$(SavedValues(0), "##0.##0") & vbNewLine _
				& Format$(SavedValues(1), "##0.##0") & vbNewLine & Format$(SavedValues(2), "##0.##0") & vbNewLine _
				& Format$(SavedValues(3), "##0.##0") & vbNewLine & Format$(SavedValues(4), "##0.##0") & vbNewLine _
				& Format$(SavedValues(5), "##0.##0") & vbNewLine & Format$(SavedValues(6), "##0.##0") & vbNewLine _
				& Format$(SavedValues(7), "##0.##0") & vbNewLine & Format$(SavedValues(8), "##0.##0") & vbNewLine _
				& Format$(SavedValues(9), "##0.##0") & vbNewLine & Format$(SavedValues(10), "##0.##0") & vbNewLine _
				& vbNewLine & vbNewLine & vbNewLine & Format$(SavedValues(11), "##0.##0") & vbNewLine _
				& Format$(SavedValues(12), "##0.##0") & vbNewLine & Format$(SavedValues(13), "##0.##0") & vbNewLine _
				& Format$(SavedValues(14), "##0.##0") & vbNewLine & Format$(SavedValues(15), "##0.##0") & vbNewLine _
				& Format$(SavedValues(16), "##0.##0")
			TextBox15.TextAlign = HorizontalAlignment.Center
			TextBox15.Text = "ファイルの更新日時：" + CStr(System.IO.File.GetLastWriteTime(fName))
			sr.Close()
			SL003 = True
		Else
			TextBox13.Clear()
			TextBox15.Clear()
		End If
	End Sub
	''' <summary>
	''' Handlers 21 to 30 follow the same pattern, pairing each button with file s21 to s30 and
	''' refreshing the third tab's preview.
	''' </summary>
	Private Sub RadioButton21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.CheckedChanged
		fName = DIR00001 & "\ssv.s21"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.CheckedChanged
		fName = DIR00001 & "\ssv.s22"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton23.CheckedChanged
		fName = DIR00001 & "\ssv.s23"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton24.CheckedChanged
		fName = DIR00001 & "\ssv.s24"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton25.CheckedChanged
		fName = DIR00001 & "\ssv.s25"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton26.CheckedChanged
		fName = DIR00001 & "\ssv.s26"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton27.CheckedChanged
		fName = DIR00001 & "\ssv.s27"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton28.CheckedChanged
		fName = DIR00001 & "\ssv.s28"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton29.CheckedChanged
		fName = DIR00001 & "\ssv.s29"
		Call QSaveLock3()
	End Sub

	Private Sub RadioButton30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton30.CheckedChanged
		fName = DIR00001 & "\ssv.s30"
		Call QSaveLock3()
	End Sub

	''' <summary>
	''' One handler serves the close button on all three tabs and closes without writing anything.
	''' </summary>
	Private Sub Button02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button02.Click, Button04.Click, Button06.Click
		Call Me.Close()
	End Sub

	''' <summary>
	''' Every 500 ms this handler checks the shared error flag again, so an open form closes soon
	''' after the flag is set. Otherwise it refreshes the three clocks.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		If ErrorNo000 = True Then
			Call Me.Close()
			Me.Enabled = False
			Me.Hide()
			Me.Visible = False
			Exit Sub
		End If

		TextBox1.Text = CStr(Now)
		TextBox2.Text = CStr(Now)
		TextBox3.Text = CStr(Now)
	End Sub

	''' <summary>
	''' Puts the window back at the position recorded in Form2_Load before it closes. When the error
	''' flag is set, it hides the form instead and leaves the position as it is.
	''' </summary>
	Private Sub Form2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		If ErrorNo000 = True Then
			Call Me.Close()
			Me.Enabled = False
			Me.Hide()
			Me.Visible = False
			Exit Sub
		End If
		Me.Left = DefX
		Me.Top = DefY
	End Sub

End Class

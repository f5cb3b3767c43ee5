''' <summary>
''' Save slots (Form2, DATASAVE) and load slots (Form3, DATALOAD), and the start option that
''' shows the last data, all through the forms' own handlers.
''' </summary>
Public Class SlotTests
    ''' <summary>A step that picks the slot on the given tab (0 to 2) of Form2 or Form3 and clicks that tab's button.</summary>
    Private Function Pick(Of T As Form)(ByVal Tab As Integer, ByVal Slot As String) As Func(Of Form, Boolean)
        Return OnForm(Of T)(Sub(Dlg)
                                CType(Dlg.Controls.Find("TabControl1", True)(0), TabControl).SelectedIndex = Tab
                                CType(Dlg.Controls.Find("RadioButton" & Slot, True)(0), RadioButton).Checked = True
                                CType(Dlg.Controls.Find("Button0" & CStr(2 * Tab + 1), True)(0), Button).PerformClick()
                            End Sub)
    End Function

    ''' <summary>Runs the message loop, so that Form1's Timer1 ticks, until Done holds or 5 s have passed.</summary>
    Private Sub WaitFor(ByVal Done As Func(Of Boolean))
        Dim Until As Date = Now.AddSeconds(5)
        While Not Done() AndAlso Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Sub Remove(ByVal ParamArray Paths() As String)
        For Each Path In Paths
            If File.Exists(Path) Then File.Delete(Path)
        Next
    End Sub

    <Fact>
    Sub SavingASlotWritesItsFileOnEachTabAndForm1RemembersIt()
        Dim F As Form1 = Calculated()
        Dim Slots() As String = {"02", "13", "27"}
        Try
            For N As Integer = 0 To 2
                Answer(Pick(Of Form2)(N, Slots(N)))
                F.Button2.PerformClick()
                ' 17 values, then T_, G_, E_ and Y_: 221 fields, each with a trailing comma.
                Dim Fields() As String = File.ReadAllText(DIR00001 & "\ssv.s" & Slots(N)).Split(","c)
                Assert.Equal(222, Fields.Length)
                Assert.Equal(D, CDbl(Fields(0)), 9)
                Assert.Equal(P, CDbl(Fields(13)), 9)
                Assert.Equal(G_(0), CDbl(Fields(68)), 9)
                Assert.Equal(Y_(50), CDbl(Fields(220)), 9)
            Next
            WaitFor(Function() F.StatusBarPanel2.Text = "DataSave")
            Assert.Equal("DataSave", F.StatusBarPanel2.Text)

            ' データ > セーブ opens on the last slot with its preview; CANCEL writes nothing.
            Dim Tab As Integer, Marked As Boolean, Preview As String = "", Time As String = ""
            Answer(OnForm(Of Form2)(Sub(Dlg)
                                        Tab = Dlg.TabControl1.SelectedIndex
                                        Marked = Dlg.RadioButton27.Checked
                                        Preview = Dlg.TextBox13.Text
                                        Time = Dlg.TextBox15.Text
                                        Dlg.RadioButton25.Checked = True
                                        Dlg.Button06.PerformClick()
                                    End Sub))
            F.MenuItem10.PerformClick()
            Assert.Equal(2, Tab)
            Assert.True(Marked)
            Assert.Contains(Format(P, "##0.##0"), Preview)
            Assert.StartsWith("ファイルの更新日時：", Time)
            Assert.False(File.Exists(DIR00001 & "\ssv.s25"))

            ' Save (Button9) now goes to the slot dialog.
            F.Button9.PerformClick()
            Dim Dialog As Form2 = Application.OpenForms.OfType(Of Form2)().Single()
            Dialog.Close()
        Finally
            Shut(F)
            Remove(DIR00001 & "\ssv.s02", DIR00001 & "\ssv.s13", DIR00001 & "\ssv.s27")
        End Try
    End Sub

    <Fact>
    Sub LoadingASlotRefreshesForm1AndForm1RemembersIt()
        Dim F As Form1 = Calculated()
        Answer(Pick(Of Form2)(1, "13"))
        F.Button2.PerformClick()
        Dim Results() As String = {F.TextBox012.Text, F.TextBox013.Text, F.TextBox014.Text, F.TextBox015.Text, F.TextBox016.Text, F.TextBox017.Text}
        Dim LastX As Double = E_(50)
        Shut(F)
        F = OpenForm1()
        Try
            Answer(Pick(Of Form3)(1, "13"))
            F.Button3.PerformClick()
            ' Form1's Timer1 takes the loaded values (MFO3A) into the boxes, colours and grid.
            WaitFor(Function() Not MFO3A AndAlso F.StatusBarPanel2.Text = "DataSave")
            Assert.Equal("5.000", F.TextBox001.Text)
            Assert.Equal(Color.Red, F.TextBox001.ForeColor)
            Assert.Equal(Color.Black, F.TextBox004.ForeColor)
            Assert.Equal(Results, {F.TextBox012.Text, F.TextBox013.Text, F.TextBox014.Text, F.TextBox015.Text, F.TextBox016.Text, F.TextBox017.Text})
            Assert.Equal(51, F.DataTable.Rows.Count)
            Assert.Equal(LastX, E_(50), 9)
            Assert.Equal("DataSave", F.StatusBarPanel2.Text)

            ' データ > ロード opens on the slot just loaded.
            Dim Tab As Integer, Marked As Boolean
            Answer(OnForm(Of Form3)(Sub(Dlg)
                                        Tab = Dlg.TabControl1.SelectedIndex
                                        Marked = Dlg.RadioButton13.Checked
                                        Dlg.Button04.PerformClick()
                                    End Sub))
            F.MenuItem11.PerformClick()
            Assert.Equal(1, Tab)
            Assert.True(Marked)
        Finally
            Shut(F)
            Remove(DIR00001 & "\ssv.s13")
        End Try
    End Sub

    <Fact>
    Sub AnEmptySlotCannotBeLoaded()
        Dim F As Form1 = OpenForm1()
        Try
            Dim Enabled As Boolean = True
            Answer(OnForm(Of Form3)(Sub(Dlg)
                                        Enabled = Dlg.RadioButton01.Enabled
                                        Dlg.Button01.PerformClick()
                                    End Sub))
            F.Button3.PerformClick()
            Assert.False(Enabled)
            Assert.False(MFO3A)
            Assert.Equal("", SavefileName001)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub ShowingTheLastDataAtStartReloadsTheSlotOrFileAndRefusesAFileOfTheWrongShape()
        Dim F As Form1 = Calculated()
        Dim Slot As String = DIR00001 & "\ssv.s27", Result As String = Application.StartupPath & "\result.txt"
        Dim Wrong As String = Application.StartupPath & "\wrong.txt"
        Try
            Answer(Pick(Of Form2)(2, "27"))
            F.Button2.PerformClick()
            ' Save (Button9) overwrites the current file when it is no slot.
            SavefileName001 = Result
            WaitFor(Function() F.StatusBarPanel2.Text = Result)
            F.Button9.PerformClick()
            Dim Pressure As String = F.TextBox014.Text
            Shut(F)
            File.WriteAllText(Wrong, "1,2,3," & vbCrLf)
            For Each Last In {Slot, Result, Wrong}
                File.WriteAllText(SAVEINI, "System Configuration," & vbCrLf & "起動時に前回終了時の保存データを表示する。,True," & vbCrLf _
                    & "起動時に入力補助を表示する。,False," & vbCrLf & "起動時のウインドウ表示位置を前回終了位置にする。,False," & vbCrLf _
                    & ",," & vbCrLf & ",," & vbCrLf & Last & "," & vbCrLf & "0,0," & vbCrLf & ",," & vbCrLf)
                Answer()
                F = OpenForm1()
                If Last = Wrong Then
                    Assert.Contains("このファイルは対数らせんの計算用ファイルではありません。", Messages)
                    Assert.Equal("0.000", F.TextBox014.Text)
                Else
                    Assert.Equal(Pressure, F.TextBox014.Text)
                    Assert.Equal(51, F.DataTable.Rows.Count)
                    ' The reloaded slot or file stays the current one, for the status bar, save and exit.
                    Assert.Equal(Last, SavefileName001)
                End If
                Shut(F)
            Next
        Finally
            If Not F.IsDisposed Then Shut(F)
            Remove(SAVEINI, Slot, Result, Wrong)
        End Try
    End Sub
End Class

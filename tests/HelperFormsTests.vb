Imports Microsoft.Win32

''' <summary>
''' The input helper (Form7), settings and version information (Form8), help, and licence
''' registration (Form9), each opened from Form1's own buttons and menus behind the licence check.
''' </summary>
Public Class HelperFormsTests
    ''' <summary>A step that acts on Form7 once Form1's Timer1 has taken the value entered before.</summary>
    Private Function Helper(ByVal Act As Action(Of Form7)) As Func(Of Form, Boolean)
        Return Function(Top)
                   ' The OrElse skips the flag test for any other form, and the flags joined by Or
                   ' are all read. Any flag still True makes this step decline the form for now.
                   If Not TypeOf Top Is Form7 OrElse D_T Or A_T Or U_T Or C_T Or Q_T Or T_T Or K_T Or Q11_T Or L11_T Or L22_T Or R33_T Then Return False
                   ' Act gets the form already cast, so a step reaches Form7's controls directly.
                   Act(CType(Top, Form7))
                   Return True
               End Function
    End Function

    ''' <summary>A step that types a value into Form7 and presses 入力.</summary>
    Private Function Typed(ByVal Value As String) As Func(Of Form, Boolean)
        Return Helper(Sub(H)
                          ' TextBox001 is the helper's own entry box, not Form1's.
                          H.TextBox001.Text = Value
                          H.Button2.PerformClick()
                      End Sub)
    End Function

    <Fact>
    Sub TheInputHelperStepsEachValueIntoForm1()
        Dim F As Form1 = OpenForm1()
        Dim Guide As String = ""
        Try
            ' The eleven typed values follow the order of TextBox001 to TextBox011. Before the
            ' eleventh, one step only reads the guide, and a final step presses Button2 once more
            ' with nothing typed.
            Answer(Typed("5"), Typed("30"), Typed("18"), Typed("0"), Typed("0.5"), Typed("0"), Typed("10"), Typed("0"), Typed("0"), Typed("0"),
                   Helper(Sub(H) Guide = H.TextBox01.Text), Typed("1"), Helper(Sub(H) H.Button2.PerformClick()))
            F.Button6.PerformClick()
            Dim Boxes() As TextBox = {F.TextBox001, F.TextBox002, F.TextBox003, F.TextBox004, F.TextBox005, F.TextBox006, F.TextBox007, F.TextBox008, F.TextBox009, F.TextBox010, F.TextBox011}
            ' Every value comes back with three decimals, so 0.5 becomes 0.500.
            Assert.Equal({"5.000", "30.000", "18.000", "0.000", "0.500", "0.000", "10.000", "0.000", "0.000", "0.000", "1.000"}, Boxes.Select(Function(B) B.Text))
            ' In these tests a non-zero entry ends up Blue and a zero entry Black.
            Assert.Equal(Color.Blue, F.TextBox001.ForeColor)
            Assert.Equal(Color.Black, F.TextBox004.ForeColor)
            ' The guide read before the eleventh value names A011 in brackets.
            Assert.Contains("[" & A011 & "]", Guide)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub AnEmptyValueInTheHelperGivesZeroAndBackReturnsToTheStepBefore()
        Dim F As Form1 = OpenForm1()
        Dim Labels As New List(Of String)
        Dim BackEnabled As Boolean = True
        Try
            ' A prior 7 shows that the empty entry overwrites the box with zero instead of keeping
            ' the old value.
            F.TextBox001.Text = "7.000"
            Answer(Typed(""),
                   Helper(Sub(H)
                              Labels.Add(H.TextBox02.Text)
                              ' Button1 steps back from the second value's label (φ) to the first
                              ' (D). At the first step Back is disabled.
                              H.Button1.PerformClick()
                              Labels.Add(H.TextBox02.Text)
                              BackEnabled = H.Button1.Enabled
                              ' Button4 is the same button that dismisses the helper in the
                              ' settings test.
                              H.Button4.PerformClick()
                          End Sub))
            F.Button6.PerformClick()
            Assert.Equal("0.000", F.TextBox001.Text)
            Assert.Equal(Color.Black, F.TextBox001.ForeColor)
            Assert.Equal({":  φ =", ":  D  ="}, Labels)
            Assert.False(BackEnabled)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub SettingsAreWrittenAndHonouredAtTheNextStart()
        Dim F As Form1 = Calculated()
        Dim F2 As Form1 = Nothing
        Dim LastData As String = Path.Combine(Application.StartupPath, "LastData.txt")
        Dim Tab As Integer = -1
        Dim HelperShown As Boolean
        Try
            ' The current file, written by the program's own save.
            SavefileName001 = LastData
            Run(F, "SaveN")
            Run(F, "SaveOld")
            Answer(OnForm(Of Form8)(Sub(P)
                                        ' The index is copied while the window is open, since the
                                        ' asserts run only after it has closed.
                                        Tab = P.TabControl1.SelectedIndex
                                        P.CheckBox1.Checked = True
                                        P.CheckBox2.Checked = True
                                        P.CheckBox3.Checked = True
                                        P.Button1.PerformClick()
                                    End Sub))
            F.MenuItem17.PerformClick()
            Assert.Equal(1, Tab)
            Dim Lines() As String = File.ReadAllLines(SAVEINI, System.Text.Encoding.Default)
            Assert.Equal(9, Lines.Length)
            ' Each line's trailing comma runs into the next line, so nine lines split into 17
            ' fields. For the format written in the exit test,
            ' "Setting,A,False,B,False,C,False,D,0,E,0,,0,0,,," places the A, B and C values at
            ' indexes 2, 4 and 6.
            Dim Fields() As String = String.Concat(Lines).Split(","c)
            Assert.Equal(17, Fields.Length)
            Assert.Equal({"True", "True", "True"}, {Fields(2), Fields(4), Fields(6)})

            ' The exit keeps the file and the window position; the next start reads the options.
            F.Left = 40
            ' 40 and 30 are the values expected back as F2's location.
            F.Top = 30
            F.Close()
            F.Dispose()
            ' This is set before OpenForm1 because, with the options ticked above, the next start
            ' opens Form7 at once.
            Answer(OnForm(Of Form7)(Sub(H)
                                        HelperShown = True
                                        H.Button4.PerformClick()
                                    End Sub))
            F2 = OpenForm1()
            Assert.Empty(Messages)
            ' F2 starts with the saved file loaded: depth 5.000, a non-zero P, and no message.
            Assert.Equal("5.000", F2.TextBox001.Text)
            Assert.NotEqual("0.000", F2.TextBox014.Text)
            Assert.Equal(LastData, SavefileName001)
            Assert.True(HelperShown)
            Assert.Equal(New Point(40, 30), F2.Location)
        Finally
            File.Delete(SAVEINI)
            File.Delete(LastData)
            If Not F.IsDisposed Then Shut(F)
            If F2 IsNot Nothing Then Shut(F2)
        End Try
    End Sub

    <Fact>
    Sub VersionInformationOpensWhereTheMachineFiguresAreMissing()
        Dim F As Form1 = OpenForm1()
        Dim Shown As New List(Of String)
        Try
            Answer(OnForm(Of Form8)(Sub(P)
                                        ' The values are copied while Form8 is open, since the
                                        ' asserts run only after it has closed.
                                        Shown.AddRange({CStr(P.TabControl1.SelectedIndex), P.TextBoxApp02.Text, P.TextBoxApp03.Text, P.TextBoxRun02.Text, P.TextBoxMachS14.Text})
                                        P.Button2.PerformClick()
                                    End Sub))
            F.MenuItem16.PerformClick()
            Assert.Equal("0", Shown(0))
            Assert.StartsWith("Ver. 1.", Shown(1))
            Assert.Equal(Application.StartupPath, Shown(2))
            Assert.NotEqual("", Shown(3))
            ' The machine figure box stays empty in this environment.
            Assert.Equal("", Shown(4))
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub HelpWithoutItsFileSaysSo()
        Dim F As Form1 = OpenForm1()
        Try
            Answer()
            F.MenuItem15.PerformClick()
            Assert.Equal({"HelpFile: 対数らせんの計算（SI単位）.CHM がありません。" & vbCrLf}, Messages)
        Finally
            Shut(F)
        End Try
    End Sub

    <Fact>
    Sub AWrongLicenceIsRefusedAndCancelClosesTheRegistration()
        Dim F As Form1 = OpenForm1()
        Dim StayedOpen As Boolean
        Try
            ' MFO9F is cleared first, so the True read afterwards comes from this run.
            MFO9F = False
            ' The steps follow the order of the windows: Form8 opens the registration, a wrong key
            ' is entered, the refusal is answered OK, Form9 is checked to be still open with its
            ' key cleared, and then both windows are cancelled.
            Answer(OnForm(Of Form8)(Sub(P) Later(P.Button3)),
                   OnForm(Of Form9)(Sub(R)
                                        R.TextBoxUser04.Text = "ABCD-1234"
                                        Later(R.Button1)
                                    End Sub),
                   Box(DialogResult.OK),
                   OnForm(Of Form9)(Sub(R)
                                        ' After a refusal, Form9 stays open with the key box
                                        ' emptied.
                                        StayedOpen = R.Visible AndAlso R.TextBoxUser04.Text = ""
                                        R.Button2.PerformClick()
                                    End Sub),
                   OnForm(Of Form8)(Sub(P) P.Button2.PerformClick()))
            F.MenuItem16.PerformClick()
            Assert.Contains(Messages, Function(M) M.StartsWith("Licenseが違います。"))
            Assert.True(StayedOpen)
            Assert.True(MFO9F)
            ' A refused key leaves UserKeyOn False and creates no key under the current user's
            ' registry hive.
            Assert.False(UserKeyOn)
            Assert.Null(Registry.CurrentUser.OpenSubKey("Software\SampleVendor\Rasen"))
        Finally
            MFO9F = False
            Shut(F)
        End Try
    End Sub
End Class

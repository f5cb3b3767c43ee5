Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: opens the program's forms behind the licence check, and answers the modal
''' windows (message boxes, dialogs, the program's own forms) that come up while a test drives the program.
''' </summary>
Friend Module Behind
    ''' <summary>The text of every message box shown since the last Answer call.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Steps As New Queue(Of Func(Of Form, Boolean))
    Private WithEvents Clock As Timer

    ''' <summary>
    ''' Answers the next modal windows in order. Each step is given the topmost open form and
    ''' returns True once it has dealt with it. A message box that no step takes gets OK.
    ''' </summary>
    Sub Answer(ByVal ParamArray StepsInOrder() As Func(Of Form, Boolean))
        Messages.Clear()
        Steps.Clear()
        For Each Item In StepsInOrder
            Steps.Enqueue(Item)
        Next
        If Clock Is Nothing Then
            Clock = New Timer With {.Interval = 50}
        End If
        Clock.Start()
    End Sub

    ''' <summary>A step that answers a message box with the given button.</summary>
    Function Box(ByVal Result As DialogResult) As Func(Of Form, Boolean)
        Return Function(F) IsBox(F) AndAlso Reply(F, Result)
    End Function

    ''' <summary>A step that runs Act on the first open form of type T.</summary>
    Function OnForm(Of T As Form)(ByVal Act As Action(Of T)) As Func(Of Form, Boolean)
        Return Function(F)
                   If Not TypeOf F Is T Then Return False
                   Act(CType(F, T))
                   Return True
               End Function
    End Function

    ''' <summary>A step that types Path into an open or save file dialog and presses its Open/Save button.</summary>
    Function FileAs(ByVal Path As String) As Func(Of Form, Boolean)
        Return Function(F)
                   If F.GetType().Name <> "DialogForm" Then Return False
                   Dim Flags = BindingFlags.NonPublic Or BindingFlags.Instance
                   Dim Dialog As Object = F.GetType().GetField("owner", Flags).GetValue(F)
                   CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(Dialog), ComboBox).Text = Path
                   CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(Dialog), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Lets the message loop run (timers tick) for the given time.</summary>
    Sub Pump(ByVal Milliseconds As Integer)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        Do While Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Clicks a button from the message loop once the current step is over, so that a modal window it opens can be answered.</summary>
    Sub Later(ByVal B As Button)
        B.BeginInvoke(New MethodInvoker(AddressOf B.PerformClick))
    End Sub

    Private Function IsBox(ByVal F As Form) As Boolean
        Return F.GetType().Name = "MessageBoxForm"
    End Function

    Private Function Reply(ByVal F As Form, ByVal Result As DialogResult) As Boolean
        Messages.Add(CStr(F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)))
        F.DialogResult = Result
        Return True
    End Function

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        ' The topmost visible form: Mono keeps a print preview's hidden status form in OpenForms.
        Dim Top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Visible)
        If Top Is Nothing Then Return
        If Steps.Count > 0 AndAlso Steps.Peek()(Top) Then
            Steps.Dequeue()
        ElseIf IsBox(Top) Then
            Reply(Top, DialogResult.OK)
        End If
    End Sub

    ''' <summary>Calls a member of the program by name, as its own code does.</summary>
    Function Run(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Target, Args)
    End Function

    ''' <summary>
    ''' Shows Form1 without its licence and trial check, then runs what Form1_Load runs behind
    ''' that check: Form1Load and LoadingA.
    ''' </summary>
    Function OpenForm1() As Form1
        SAVEINI = Application.StartupPath & "\Setting.ini"
        Dim F As New Form1
        RemoveHandler F.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), F, "Form1_Load"), EventHandler)
        F.Show()
        Run(F, "Form1Load")
        Run(F, "LoadingA")
        Application.DoEvents()
        Return F
    End Function

    ''' <summary>Types the inputs D, φ, γ, C, ma, δ, K, q, L[1], L[2], R[3] into TextBox001–011.</summary>
    Sub Fill(ByVal F As Form1, ByVal ParamArray Values() As Double)
        Dim Boxes() As TextBox = {F.TextBox001, F.TextBox002, F.TextBox003, F.TextBox004, F.TextBox005, F.TextBox006, F.TextBox007, F.TextBox008, F.TextBox009, F.TextBox010, F.TextBox011}
        For N As Integer = 0 To 10
            Boxes(N).Text = Format(Values(N), "##0.##0")
        Next
    End Sub

    ''' <summary>Fills the example inputs and calculates as Button1 does, answering its question with OK.</summary>
    Function Calculated() As Form1
        Dim F As Form1 = OpenForm1()
        Fill(F, 5, 30, 18, 0, 0.5, 0, 10, 0, 0, 0, 1)
        Answer(Box(DialogResult.OK))
        F.Button1.PerformClick()
        Return F
    End Function

    ''' <summary>Closes a form without its exit warning and resets the shared state.</summary>
    Sub Shut(ByVal F As Form)
        Answer()
        If TypeOf F Is Form1 Then Run(F, "Clear")
        ErrorNo000 = True
        If Not F.IsDisposed Then F.Close()
        F.Dispose()
        ErrorNo000 = False
    End Sub
End Module

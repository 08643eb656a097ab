' Test helpers. A Windows.Forms timer ticks inside the message loop of every modal window that the
' program opens, records what it says and presses its OK, Open, Save or Yes button, after typing
' FileToGive into a file dialog. StartProgram starts the main window as a new run of the program.
Public Module Dialogs
    Public Seen As New List(Of String)
    Public FileToGive As String = ""
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "ShowPixelsTests")
    Private WithEvents Answerer As New Timer With {.Interval = 100}

    Public Sub Start()
        Answerer.Start()
        If Directory.Exists(Work) Then Directory.Delete(Work, True)
        Directory.CreateDirectory(Work)
    End Sub

    Private Sub Answer() Handles Answerer.Tick
        For Each Window As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
            Dim Message = Window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Seen.Add(Window.Text & "|" & If(Message Is Nothing, "", Message.GetValue(Window)))
            For Each Box In AllControls(Window).Where(Function(c) c.GetType() Is GetType(ComboBox))
                If FileToGive <> "" Then Box.Text = FileToGive
            Next
            Dim Ok = AllControls(Window).OfType(Of Button)().FirstOrDefault(Function(b) {"OK", "Open", "Save", "Yes"}.Contains(b.Text.Replace("&", "")))
            Window.BeginInvoke(Sub() If Ok IsNot Nothing Then Ok.PerformClick() Else Window.DialogResult = DialogResult.OK)
        Next
    End Sub

    Private Function AllControls(Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Lets the program's timers and events run until Done is true or Seconds pass.</summary>
    Public Function WaitFor(Done As Func(Of Boolean), Optional Seconds As Double = 10) As Boolean
        Dim Until = Now.AddSeconds(Seconds)
        Do
            Application.DoEvents()
            If Done() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < Until
        Return False
    End Function

    Public Function Said(Text As String) As Boolean
        Return Seen.Any(Function(s) s.Contains(Text))
    End Function

    ''' <summary>
    ''' A new run of the program: the shared values get their starting values, ShowPixels.cfg
    ''' holds Config (none when empty, kept when Nothing) and the main window opens; the licence warning is closed.
    ''' </summary>
    Public Function StartProgram(Optional Config As String = "") As Design_Frm
        ShowPixels.My.MyProject.Forms.Design_Frm = Nothing
        ShowPixels.My.MyProject.Forms.OutputScreen = Nothing
        Design_Frm.ScreenSizeX = 4 : Design_Frm.ScreenSizeY = 4 : Design_Frm.ScreenPosX = 0 : Design_Frm.ScreenPosY = 0
        Design_Frm.OudearraylengteX = 4 : Design_Frm.OudearraylengteY = 4
        Design_Frm.RunPage = 1 : Design_Frm.RunPlaylist = "" : Design_Frm.ProgramTime = 0 : Design_Frm.MilSec = 0 : Design_Frm.Sec = 0
        Design_Frm.Ppath = Design_Frm.Filespath & "\lists\"
        ReDim Design_Frm.Pixels(100, 500, 500), Design_Frm.PHoldTime(100), Design_Frm.PEffect(100), Design_Frm.PEffectTime(100)
        KeyReg.RegistratieCode = ""
        If Config IsNot Nothing Then File.Delete(ConfigFile)
        If Config <> "" Then File.WriteAllText(ConfigFile, Config)
        Seen.Clear()
        Dim Form = ShowPixels.My.MyProject.Forms.Design_Frm
        Form.Show()
        WaitFor(Function() Said("not registered") And Not Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Modal))
        Form.ProgramTimer.Stop()
        Return Form
    End Function

    Public Function ConfigFile() As String
        Return Path.Combine(Design_Frm.Programpath, Design_Frm.Confignm)
    End Function

    Public Function Output() As OutputScreen
        Return ShowPixels.My.MyProject.Forms.OutputScreen
    End Function

    Public Function Pixel(Form As Design_Frm, Row As Integer, Column As Integer) As Button
        Return Form.UserLayout.Controls.Find("PX" & Row & "_" & Column, False).FirstOrDefault()
    End Function

    ''' <summary>Raises a protected On... event method, as a user's click, scroll or leaving does.</summary>
    Public Sub Raise(Target As Control, Method As String, Optional Args As EventArgs = Nothing)
        Target.GetType().GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {If(Args, EventArgs.Empty).GetType()}, Nothing).Invoke(Target, {If(Args, EventArgs.Empty)})
    End Sub

    ''' <summary>Chooses FileName in the next file dialog and presses Target.</summary>
    Public Sub ClickWithFile(Target As Button, FileName As String)
        FileToGive = FileName
        Target.PerformClick()
        FileToGive = ""
    End Sub

    Public Sub Expect(Actual As Object, Expected As Object, What As String)
        If Actual.ToString() <> Expected.ToString() Then Throw New Exception(What & ": expected <" & Expected.ToString() & "> but was <" & Actual.ToString() & ">")
    End Sub
End Module

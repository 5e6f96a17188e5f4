Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports Xunit

' Form1 run as the program runs it, on a message loop of its own thread, where a timer
' answers the modal message boxes that it shows (at load, at "<OK>", at close).
' The tests run inside a network namespace whose only interface is loopback.
Public Class Scoreboard
    Implements IDisposable

    Public Shared ReadOnly CfgPath As String = Application.StartupPath & "\FormeMU-FS.CFG"
    Public Form As Form1
    Public ReadOnly Boxes As New List(Of String)
    Private Invoker As Control
    Private ReadOnly Judges As New Dictionary(Of Integer, Peer)

    Public Sub New()
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(
            Sub()
                Invoker = New Control
                Invoker.CreateControl()
                Dim answer As New Windows.Forms.Timer With {.Interval = 200}
                AddHandler answer.Tick, AddressOf AnswerBoxes
                answer.Start()
                ready.Set()
                Application.Run()
            End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ready.WaitOne()
        Start(fresh:=True)
    End Sub

    ' Mono shows a message box as a form of its own, its text in msgbox_text
    Private Sub AnswerBoxes(sender As Object, e As EventArgs)
        For Each box In Application.OpenForms.OfType(Of Form).Where(Function(f) TypeOf f IsNot Form1).ToList
            SyncLock Boxes
                Boxes.Add(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
            End SyncLock
            box.Close()
        Next
    End Sub

    ' Closes the window, as a user does, and starts the program again (fresh: with no FormeMU-FS.CFG,
    ' cfg: with this FormeMU-FS.CFG).
    Public Sub Start(Optional fresh As Boolean = False, Optional cfg As String = Nothing)
        For Each terminal In Judges.Values
            terminal.Client.Close()
        Next
        Judges.Clear()
        Ui(Sub()
               If Form IsNot Nothing Then
                   Form.Close()
                   ' here the process would end and free its ports
                   For Each name In {"servitore", "servitoreGG"}
                       Dim listener As TcpListener = GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
                       If listener IsNot Nothing Then listener.Stop()
                   Next
               End If
               If fresh Then File.Delete(CfgPath)
               If cfg IsNot Nothing Then File.WriteAllText(CfgPath, cfg)
               Form = New Form1
               Form.Show()
           End Sub)
    End Sub

    Public Function Ui(Of T)(f As Func(Of T)) As T
        Return Invoker.Invoke(f)
    End Function

    Public Sub Ui(a As Action)
        Invoker.Invoke(a)
    End Sub

    Public Function Ctl(name As String) As Control
        Return Form.Controls.Find(name, True)(0)
    End Function

    Public Sub Type(name As String, text As String)
        Ui(Sub() Ctl(name).Text = text)
    End Sub

    Public Sub Check(name As String, Optional checked As Boolean = True)
        Ui(Sub() CallByName(Ctl(name), "Checked", CallType.Let, checked))
    End Sub

    Public Sub Click(name As String)
        Ui(Sub() CType(Ctl(name), Button).PerformClick())
    End Sub

    ' raises a control's event the way Windows Forms does, through its On... method
    Public Sub Raise(target As Control, method As String, args As EventArgs)
        Ui(Sub() GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args}))
    End Sub

    Public Function WaitFor(condition As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim until = Now.AddMilliseconds(ms)
        Do Until condition()
            If Now > until Then Return False
            Thread.Sleep(50)
        Loop
        Return True
    End Function

    Public Function BoxSeen(text As String) As Boolean
        Return WaitFor(Function()
                           SyncLock Boxes
                               Return Boxes.Remove(text)
                           End SyncLock
                       End Function)
    End Function

    ' Judge terminal n, connected and registered ("n°Ar") on first use.
    Public Function Judge(n As Integer) As Peer
        If Not Judges.ContainsKey(n) Then
            Judges(n) = New Peer(Me, 8888)
            Judges(n).Send(n & "°Ar")
        End If
        Return Judges(n)
    End Function

    ' Sets the parameters as a user does, then NUOVO clears the board; earlier feedback is dropped.
    Public Sub Setup(count As Integer, Optional ed As Boolean = False, Optional fs As Boolean = False, Optional alt As Boolean = False)
        Check(If(count = 3, "RadioButton1", "RadioButton2"))
        Check("CK_ED", ed)
        Check("CK_FS", fs)
        Check("CB_forme_alt", alt)
        Click("Button2")
        For Each terminal In Judges.Values
            terminal.Receive(0)
        Next
    End Sub

    ' Judge i+1 sends votes(i), each once Form1 has read the one before.
    Public Sub Vote(ParamArray votes() As String)
        For i = 0 To votes.Length - 1
            Judge(i + 1).Send("_ID" & (i + 1) & ": " & votes(i))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(Sub() Form.Close())
    End Sub
End Class

' A judge terminal or the competition-management program, played by a TcpClient.
Public Class Peer
    Public ReadOnly Client As TcpClient
    Private ReadOnly Board As Scoreboard
    Private ReadOnly Log As Control

    Public Sub New(board As Scoreboard, port As Integer)
        Me.Board = board
        Log = board.Ctl("TextBox2")
        Dim before = Log.Text.Length
        Client = New TcpClient(board.Ctl("L_IP").Text, port)
        Assert.True(board.WaitFor(Function() Log.Text.Length <> before), "connection not accepted")
    End Sub

    ' sends one message and waits until Form1 has read it (its log grows)
    Public Sub Send(message As String)
        Dim before = Log.Text.Length
        Dim data = Encoding.UTF8.GetBytes(message)
        Client.GetStream.Write(data, 0, data.Length)
        Assert.True(Board.WaitFor(Function() Log.Text.Length <> before), "not read: " & message)
    End Sub

    ' what Form1 has sent, waiting up to ms for it
    Public Function Receive(Optional ms As Integer = 3000) As String
        Board.WaitFor(Function() Client.Available > 0, ms)
        Thread.Sleep(200)
        Dim data(Client.Available - 1) As Byte
        If data.Length > 0 Then Client.GetStream.Read(data, 0, data.Length)
        Return Encoding.UTF8.GetString(data)
    End Function
End Class

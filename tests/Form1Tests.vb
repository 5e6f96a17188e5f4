Imports System.IO
Imports Xunit

' One Form1 owns port 8888 in a process: the tests share it, and each sets the board up as it needs.
Public Class Form1Tests
    Implements IClassFixture(Of Scoreboard)

    ''' <summary>
    ''' xUnit builds a single Scoreboard for this class and passes the same instance to every test,
    ''' so the form, its connected judges and the CFG file carry over from one test to the next in
    ''' whatever order xUnit runs them.
    ''' </summary>
    Private ReadOnly B As Scoreboard

    Public Sub New(board As Scoreboard)
        B = board
    End Sub

    Private Function Text(name As String) As String
        Return B.Ctl(name).Text
    End Function

    Private Function LastLogLine() As String
        ' TrimEnd drops the final line break, so the last piece is the newest log line and not an
        ' empty string; lines are split on LF only, so any CR stays at their end, which StartsWith
        ' ignores.
        Return Text("TextBox2").TrimEnd.Split(vbLf).Last
    End Function

    ' judges 1 to 3 vote 85, 80 and 75: 240 in all
    Private Sub ThreeJudgesVote()
        ' Judges 1 to 3 connect and register on first use; only the first figure of each vote
        ' counts, so 085 + 080 + 075 = 240. The total is polled because it changes only after the
        ' last message has been read.
        B.Vote("085-040-045", "080-040-040", "075-035-040")
        Assert.True(B.WaitFor(Function() Text("La_tot") = "240"))
    End Sub

    ' figures typed into judge boxes 1, 2 … then Ricalcola
    Private Sub Ricalcola(ParamArray figures() As String)
        ' Box names count from 1, so figures(0) goes into TBUdg1.
        For i = 0 To figures.Length - 1
            B.Type("TBUdg" & (i + 1), figures(i))
        Next
        B.Click("BT_ricalcola")
    End Sub

    <Fact>
    Public Sub Start_WithNoCfg_WritesDefaultsShowsAddressAndListens()
        ' With no CFG file, Form1 writes five default lines: 5 judges and four False options.
        B.Start(fresh:=True)
        Assert.True(B.BoxSeen("Connettere tutti i terminali degli arbitri"))
        Assert.Equal({"5", "False", "False", "False", "False"}, File.ReadAllLines(Scoreboard.CfgPath))
        Assert.True(B.Ctl("TextBoxA5").Visible)
        Assert.Equal(Net.Dns.GetHostName, Text("L_nomePC"))
        ' The Peer constructor fails the test unless the log grows, so reaching the next line
        ' means the connection was accepted; on a fresh form that makes Label2 read 1.
        Dim judge As New Peer(B, 8888)
        Assert.Equal("1", Text("Label2"))
        ' a line that cannot be read: the defaults are written over it
        B.Start(cfg:="tre" & vbCrLf)
        Assert.True(B.BoxSeen("Connettere tutti i terminali degli arbitri"))
        Assert.Equal({"5", "False", "False", "False", "False"}, File.ReadAllLines(Scoreboard.CfgPath))
    End Sub

    <Fact>
    Public Sub JudgeTerminalConnects_IsCountedAndLogged()
        ' Connected terminals carry over from earlier tests, so the count is compared with its
        ' value before connecting rather than with a fixed number.
        Dim count = CInt(Text("Label2"))
        Dim judge As New Peer(B, 8888)
        Assert.Equal(count + 1, CInt(Text("Label2")))
        Assert.StartsWith("Si è connesso un arbitro", LastLogLine)
    End Sub

    <Fact>
    Public Sub JudgeRegisters_EnablesItsBox()
        ' Five judges are set up so that box 4 is shown; it stays white until a terminal registers
        ' as judge 4.
        B.Setup(5)
        Assert.Equal(Color.White, B.Ctl("TextBoxA4").BackColor)
        Dim judge As New Peer(B, 8888)
        judge.Send("4°Ar")
        Assert.True(B.Ctl("TextBoxA4").Enabled)
        Assert.Equal(Color.Aquamarine, B.Ctl("TextBoxA4").BackColor)
    End Sub

    <Fact>
    Public Sub JudgesVote_ShownInOrder_NoScoreNorFeedbackTillAllHaveVoted()
        B.Setup(3)
        B.Vote("085-040-045", "080-040-040")
        Assert.Equal(": 085-040-045", Text("TextBoxA1"))
        Assert.Equal(Color.GreenYellow, B.Ctl("TextBoxA2").BackColor)
        Assert.Equal("Ordine votazione: 12", Text("Lb_ordinevoto"))
        ' Receive waits 500 ms and returns an empty string when nothing came, which shows that no
        ' feedback was sent after only two of the three votes.
        Assert.Equal("", B.Judge(1).Receive(500))
        Assert.Equal("000", Text("La_tot"))
    End Sub

    <Fact>
    Public Sub Score_ThreeJudgesSum_FiveDropHighestAndLowest()
        B.Setup(3)
        ThreeJudgesVote()
        Assert.Equal("80", Text("TBUdg2"))
        ' With five judges, 90, 70, 80, 60 and 85 lose the highest (90) and the lowest (60): 70 +
        ' 80 + 85 = 235.
        B.Setup(5)
        B.Vote("090-045-045", "070-035-035", "080-040-040", "060-030-030", "085-040-045")
        Assert.True(B.WaitFor(Function() Text("La_tot") = "235"))
    End Sub

    <Fact>
    Public Sub FreeStyle_ScoresOnlyOnceTheDeductionIsValidated_LessTheDeduction()
        B.Setup(3, fs:=True)
        Assert.True(B.Ctl("TB_Deduz").Visible)
        B.Ui(Sub() B.Ctl("TB_Deduz").Focus())
        ' The deduction is typed while its box has focus; the click leaves it green, not yet
        ' validated.
        B.Type("TB_Deduz", "5")
        B.Raise(B.Ctl("TB_Deduz"), "OnClick", EventArgs.Empty)
        Assert.Equal(Color.Green, B.Ctl("TB_Deduz").ForeColor)
        B.Vote("085-040-045", "080-040-040", "075-035-040")
        ' The assertion holds only if the total stays at 000 for the whole 500 ms, although all
        ' three judges have voted.
        Assert.False(B.WaitFor(Function() Text("La_tot") <> "000", 500))
        ' Moving focus away validates the deduction (blue), and the total becomes 240 - 5 = 235.
        B.Ui(Sub() B.Ctl("TB_Note").Focus())
        Assert.Equal(Color.Blue, B.Ctl("TB_Deduz").ForeColor)
        Assert.True(B.WaitFor(Function() Text("La_tot") = "235"))
    End Sub

    <Fact>
    Public Sub EliminazioneDiretta_MajorityWins_TieGoesToRed()
        B.Setup(3, ed:=True)
        ' Votes of 60 and 70 count as blue and 40 as red, so blue wins 2 to 1.
        B.Vote("060-030-030", "070-035-035", "040-020-020")
        Assert.True(B.WaitFor(Function() Text("La_tot") = "Blu"))
        Assert.Equal({"BLU", "BLU", "RED"}, {Text("TBUdg1"), Text("TBUdg2"), Text("TBUdg3")})
        B.Setup(3, ed:=True)
        ' Setup clears the board, so only boxes 1 and 2 hold figures, and Red is the expected
        ' result.
        Ricalcola("60", "40")
        Assert.Equal("Red", Text("La_tot"))
    End Sub

    <Fact>
    Public Sub Feedback_EveryJudgeReceivesAllVotes()
        B.Setup(3)
        ThreeJudgesVote()
        For n = 1 To 3
            ' Each judge gets every vote message, concatenated in voting order, in a single read.
            Assert.Equal("_ID1: 085-040-045_ID2: 080-040-040_ID3: 075-035-040", B.Judge(n).Receive())
        Next
    End Sub

    <Fact>
    Public Sub Ricalcola_TotalsTheFiguresTypedIntoTheJudgeBoxes()
        B.Setup(3)
        Ricalcola("80", "70", "90")
        Assert.Equal("240", Text("La_tot"))
    End Sub

    <Fact>
    Public Sub Nuovo_AppendsTheRecord_ClearsTheBoard_NextForm()
        B.Setup(3)
        B.Type("TB_categoria", "Seniores")
        B.Type("TB_Nome", "Luca Verdi")
        B.Type("TB_Note", "ok")
        ThreeJudgesVote()
        ' This is read before Nuovo because the click advances the form number by one.
        Dim form = Text("NumUpDown_forma")
        B.Click("Button2")
        Dim log = File.ReadAllText(B.Form.Nome_file)
        ' The log file keeps every record, so the search starts at the last header, which belongs
        ' to the record just appended.
        Dim record = log.Substring(log.LastIndexOf("--- Forma n°"))
        Assert.StartsWith("--- Forma n°" & form & vbCrLf, record)
        For Each line In {" Seniores Luca Verdi" & vbCrLf, "Arb.2  voti:_ID2: 080-040-040" & vbCrLf, " Totale : 240" & vbCrLf, " Note : ok" & vbCrLf}
            Assert.Contains(line, record)
        Next
        Assert.Equal("000", Text("La_tot"))
        Assert.Equal("000-000", Text("TextBoxA1"))
        Assert.Equal(CInt(form) + 1, CInt(Text("NumUpDown_forma")))
    End Sub

    <Fact>
    Public Sub Prove_DoubleClickTakesTheTotal_TotaleSumsOrShowsA1A2()
        B.Setup(3)
        ThreeJudgesVote()
        ' The first two trial boxes react to a mouse double click and the third to a plain double
        ' click, so each is raised through its own handler; each copies La_tot (240).
        B.Raise(B.Ctl("TB1prova"), "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        B.Raise(B.Ctl("TB2prova"), "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        B.Raise(B.Ctl("TB3prova"), "OnDoubleClick", EventArgs.Empty)
        Assert.Equal({"240", "240", "240"}, {Text("TB1prova"), Text("TB2prova"), Text("TB3prova")})
        ' 240 × 3 trials = 720.
        B.Click("Bt_totale")
        Assert.Equal("720", Text("La_tot"))
        B.Check("CB_forme_alt")
        ' Each second-athlete box copies the current total, 720, so the second total is 2160,
        ' shown together with the first in LB_tot2atleti in place of La_tot.
        For Each box In {"TB_A2_P1", "TB_A2_P2", "TB_A2_P3"}
            B.Raise(B.Ctl(box), "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("720", Text(box))
        Next
        B.Click("Bt_totale")
        Assert.Equal("720-2160", Text("LB_tot2atleti"))
        Assert.True(B.Ctl("LB_tot2atleti").Visible)
        Assert.False(B.Ctl("La_tot").Visible)
    End Sub

    <Fact>
    Public Sub GestioneGara_ReceivesAthleteAndCategory_GetsTheResultAndVotes()
        ' The option is set before the restart, and the restarted form then accepts the management
        ' program on port 8887.
        B.Check("CKB_gest_Gara")
        B.Start()
        B.Setup(3)
        Dim manager As New Peer(B, 8887)
        Assert.StartsWith("Si è connesso il server Gestione Gara", LastLogLine)
        manager.Send("<OK>")
        Assert.True(B.BoxSeen("Connessione Accettata a Server Gestione Gara"))
        manager.Send("Nam:Anna Bianchi")
        manager.Send("Cat:Juniores")
        Assert.Equal({"Anna Bianchi", "Juniores"}, {Text("TB_Nome"), Text("TB_categoria")})
        Assert.Equal(Color.LightBlue, B.Ctl("TB_Nome").BackColor)
        B.Type("TB_Note", "ok")
        ThreeJudgesVote()
        ' The result is category, name, total and note, followed by each judge's votes separated
        ' by "/".
        Assert.Equal("Juniores-Anna Bianchi-240-okArb.1  voti:_ID1: 085-040-045/Arb.2  voti:_ID2: 080-040-040/Arb.3  voti:_ID3: 075-035-040/ok", manager.Receive())
        ' The option is cleared so later restarts do not wait for a management program.
        B.Check("CKB_gest_Gara", False)
    End Sub

    <Fact>
    Public Sub Parameters_AltShowsThePanel_JudgesTrialsAndDeductionFollowTheOptions()
        Dim panel = B.Ctl("GroupBox_param")
        Dim visible = panel.Visible
        ' Windows Forms reports the Alt key as Menu combined with the Alt modifier; each press
        ' shows or hides the parameter panel.
        B.Raise(B.Form, "OnKeyDown", New KeyEventArgs(Keys.Menu Or Keys.Alt))
        Assert.Equal(Not visible, panel.Visible)
        B.Setup(3, fs:=True, alt:=True)
        Assert.False(B.Ctl("TextBoxA4").Visible Or B.Ctl("TBUdg5").Visible)
        Assert.True(B.Ctl("TB_A2_P1").Visible And B.Ctl("TB_Deduz").Visible)
        B.Setup(5)
        Assert.True(B.Ctl("TextBoxA4").Visible And B.Ctl("TBUdg5").Visible)
        Assert.False(B.Ctl("TB_A2_P1").Visible Or B.Ctl("TB_Deduz").Visible)
    End Sub

    <Fact>
    Public Sub Close_AppendsTheRecord_SavesTheParameters_NextStartRestoresThem()
        B.Setup(3, alt:=True)
        ' The management link is left off so the restart below needs no peer on 8887.
        B.Check("CKB_gest_Gara", False)
        ' Splitting on the record header gives one more piece than there are records, so an
        ' increase of one means closing appended exactly one record.
        Dim forms = File.ReadAllText(B.Form.Nome_file).Split({"--- Forma n°"}, StringSplitOptions.None).Length
        B.Start()
        Assert.True(B.BoxSeen("Parametri Salvati"))
        Assert.Equal({"3", "False", "True", "False", "False"}, File.ReadAllLines(Scoreboard.CfgPath))
        Assert.Equal(forms + 1, File.ReadAllText(B.Form.Nome_file).Split({"--- Forma n°"}, StringSplitOptions.None).Length)
        Assert.True(CType(B.Ctl("RadioButton1"), RadioButton).Checked)
        Assert.False(B.Ctl("TextBoxA4").Visible)
        Assert.True(B.Ctl("TB_A2_P1").Visible)
    End Sub
End Class

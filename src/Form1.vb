Imports System.IO
Imports System.Net
Imports System.Net.Sockets


''' <summary>
''' Runs a TCP scoring server for a judged event: judge terminals connect, send their scores, and
''' the form shows, totals and logs them. Timer2 polls the listeners and appends each accepted
''' client to parallel client/stream arrays. Timer1 polls those streams and parses messages into the
''' per-judge arrays. Once every active judge has a non-zero score, and in free style mode the
''' deduction has been validated, it calls Calcola and then FeedBack. Calcola either counts blue/red
''' preferences or sums the scores, and can forward the result to a separate management client.
''' Azzera clears the shared score state between forms, Memo appends each form to a dated text file,
''' and a config file keeps the judge count and mode switches across runs in a fixed line order.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Listener for judge terminals, created on port 8888 in Form1_Load and polled by Timer2.
    ''' </summary>
    Dim servitore As TcpListener
    ''' <summary>
    ''' Listener for the competition-management client on port 8887. It is only created when
    ''' CKB_gest_Gara is checked at load, so every use is guarded by GesGara.
    ''' </summary>
    Dim servitoreGG As TcpListener
    ''' <summary>
    ''' cliente and flusso are parallel arrays: flusso(k) is the stream of cliente(k), both are
    ''' grown by one together in Timer2, and k also labels the log lines.
    ''' </summary>
    Dim cliente() As TcpClient = {}
    Dim flusso() As NetworkStream = {}
    ''' <summary>
    ''' Same parallel pairing as cliente/flusso, for management clients.
    ''' </summary>
    Dim clienteGG() As TcpClient = {}
    Dim flussoGG() As NetworkStream = {}
    ''' <summary>
    ''' Holds the last raw message from each judge slot 0-4, kept until Azzera so FeedBack, Memo and
    ''' GestioneGara can resend or record it.
    ''' </summary>
    Dim Votazione(4) As String
    ''' <summary>
    ''' Per-judge score parsed from the message; 0 means that judge has not voted yet, which is how
    ''' Timer1 decides whether everyone has voted.
    ''' </summary>
    Dim Voti(4) As Int16
    Dim Esecuzione(4) As Int16
    Dim Tecnica(4) As Int16
    Public Nome_file As String
    ''' <summary>
    ''' True when each of the first NArbitri entries of Voti is non-zero; recomputed whenever a
    ''' judge sends data and cleared after Calcola and in Azzera.
    ''' </summary>
    Dim VotoTutti As Boolean
    ''' <summary>
    ''' Is 3 or 5 when set by the radio buttons or Default_values; it limits which slots are
    ''' checked, cleared, logged, fed back and summed.
    ''' </summary>
    Dim NArbitri As Int16
    ''' <summary>
    ''' Copy of CKB_gest_Gara taken at load, so toggling the checkbox later neither starts nor stops
    ''' servitoreGG.
    ''' </summary>
    Dim GesGara As Boolean
    ''' <summary>
    ''' Set when TB_Deduz passes validation and cleared on click or by Azzera; in free style mode
    ''' Timer1 waits for it before computing.
    ''' </summary>
    Dim Ded_validata As Boolean

    ' ------- evento chiusura programma  ---------------
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Records the form in progress before exit, then rewrites the config.
        Memo()
        ' The first write passes False and overwrites the file, while the rest append. This gives
        ' the five-line layout Form1_Load reads back in the same order: judge count, management,
        ' alternate forms, direct elimination, free style.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", NArbitri & vbNewLine, False)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", CKB_gest_Gara.Checked & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", CB_forme_alt.Checked & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", CK_ED.Checked & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", CK_FS.Checked & vbNewLine, True)
        MsgBox("Parametri Salvati")
    End Sub


    ' ------------------------------------------------------------------------
    Private Sub Form1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case eventArgs.KeyCode
            Case Keys.Menu
                ' The Alt key (Keys.Menu) shows or hides the parameter panel.
                GroupBox_param.Visible = Not GroupBox_param.Visible
            Case Keys.F2
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
            Case Keys.F8
            Case Keys.F9
            Case Keys.F10
            Case Keys.F11
            Case Keys.F12
        End Select

    End Sub


    '------------------------------------------------------------------------
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        Dim NomePC As String = Dns.GetHostName
        L_nomePC.Text = NomePC
        Dim myip As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())
        ' Prefers the first IPv4 address of this host and falls back to the first address of any
        ' family; both listeners bind to it, so terminals connect to the address shown in L_IP.
        Dim theIP As IPAddress = If(Array.Find(myip.AddressList, Function(a) a.AddressFamily = AddressFamily.InterNetwork), myip.AddressList(0))
        L_IP.Text = theIP.ToString()


        ' Any failure reading the config, such as a missing file, too few lines or a value that
        ' cannot convert, ends in Default_values, which writes a fresh config.
        Try
            Using Fs As New StreamReader(Application.StartupPath & "\FormeMU-FS.CFG")

            ' The text line is converted implicitly; 5 selects the five-judge layout and any other
            ' number falls back to the three-judge one.
            NArbitri = Fs.ReadLine
            If NArbitri = 5 Then
                ' Checking the radio button also raises its CheckedChanged handler, which sets
                ' NArbitri and the same visibility again.
                RadioButton2.Checked = True
                TBUdg4.Visible = True
                TextBoxA4.Visible = True
                Lba4.Visible = True
                TBUdg5.Visible = True
                TextBoxA5.Visible = True
                Lba5.Visible = True
            Else
                RadioButton1.Checked = True
                TBUdg4.Visible = False
                TextBoxA4.Visible = False
                Lba4.Visible = False
                TBUdg5.Visible = False
                TextBoxA5.Visible = False
                Lba5.Visible = False
            End If
            ' Booleans are read back from the "True"/"False" text written on close.
            CKB_gest_Gara.Checked = Fs.ReadLine
            CB_forme_alt.Checked = Fs.ReadLine
            CK_ED.Checked = Fs.ReadLine
            CK_FS.Checked = Fs.ReadLine
            TB_Deduz.Visible = CK_FS.Checked
            LB_deduz.Visible = CK_FS.Checked
            End Using
        Catch ex As Exception
            Default_values()

        End Try

        ' The file name takes the date at startup, so every form logged in this run goes to the
        ' same file.
        Nome_file = Application.StartupPath & "\GaraForme-" & DateString & ".txt"
        ' Azzera needs NArbitri already loaded, since it only clears the first NArbitri judge
        ' slots.
        Azzera()
        TextBox2.Text = TextBox2.Text & "Server Forme avviato!" & vbNewLine
        ' Judge boxes stay disabled until the matching terminal identifies itself in Timer1.
        TextBoxA1.Enabled = False
        TextBoxA2.Enabled = False
        TextBoxA3.Enabled = False
        TextBoxA4.Enabled = False
        TextBoxA5.Enabled = False
        ListView1.Visible = False
        MsgBox("Connettere tutti i terminali degli arbitri")
        Label2.Text = "0"
        Lb_ordinevoto.Text = ""
        TB_A2_P1.Visible = CB_forme_alt.Checked
        TB_A2_P2.Visible = CB_forme_alt.Checked
        TB_A2_P3.Visible = CB_forme_alt.Checked
        Label7.Visible = CB_forme_alt.Checked
        ' The judges' listener always starts; the management listener starts only if enabled now,
        ' matching GesGara.
        servitore = New TcpListener(theIP, 8888)
        GesGara = CKB_gest_Gara.Checked
        If CKB_gest_Gara.Checked Then
            servitoreGG = New TcpListener(theIP, 8887)
            servitoreGG.Start()
        End If
        servitore.Start()

        ' Timer2 only accepts connections; Timer1, which reads data, is started by Timer2 once a
        ' first client has connected.
        Timer2.Start()
    End Sub

    '--------------------------------------------------------------------
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' Accepts at most one pending client per listener on each tick; resizing both arrays
        ' together keeps cliente and flusso indices aligned.
        If servitore.Pending Then
            Array.Resize(cliente, cliente.Length + 1)
            cliente(cliente.Length - 1) = servitore.AcceptTcpClient
            Array.Resize(flusso, flusso.Length + 1)
            flusso(flusso.Length - 1) = cliente(cliente.Length - 1).GetStream
            Timer1.Start()
            TextBox2.Text = TextBox2.Text & "Si è connesso un arbitro " & Now & vbNewLine
            ' String plus number: VB converts the label text to a number, so "0" becomes 1, then
            ' 2, as judges connect.
            Label2.Text = Label2.Text + 1
        End If
        If GesGara Then
            If servitoreGG.Pending Then
                Array.Resize(clienteGG, clienteGG.Length + 1)
                clienteGG(clienteGG.Length - 1) = servitoreGG.AcceptTcpClient
                Array.Resize(flussoGG, flussoGG.Length + 1)
                flussoGG(flussoGG.Length - 1) = clienteGG(clienteGG.Length - 1).GetStream
                Timer1.Start()
                TextBox2.Text = TextBox2.Text & "Si è connesso il server Gestione Gara " & Now & vbNewLine
            End If
        End If

    End Sub


    '------------------------------------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim On_Dato As String
        Dim dati() As Byte
        Dim k As Integer
        ' Polls every judge connection. Each read takes all bytes available at that moment and
        ' handles them as one message identified by its first four characters.
        For k = 0 To UBound(cliente)
            If cliente(k).Available > 0 Then
                ReDim dati(cliente(k).Available - 1)
                flusso(k).Read(dati, 0, dati.Length)
                On_Dato = System.Text.Encoding.UTF8.GetString(dati)
                TextBox2.Text = TextBox2.Text & "Client(" & k.ToString & "): " & On_Dato & vbNewLine
                Select Case Mid(On_Dato, 1, 4)
                    ' Identification message from judge n, whose first four characters are "n°Ar":
                    ' enables that judge's box and colours it to show it is online.
                    Case "1°Ar"
                        TextBoxA1.Enabled = True
                        TextBoxA1.BackColor = Color.Aquamarine
                    Case "2°Ar"
                        TextBoxA2.Enabled = True
                        TextBoxA2.BackColor = Color.Aquamarine
                    Case "3°Ar"
                        TextBoxA3.Enabled = True
                        TextBoxA3.BackColor = Color.Aquamarine
                    Case "4°Ar"
                        TextBoxA4.Enabled = True
                        TextBoxA4.BackColor = Color.Aquamarine
                    Case "5°Ar"
                        TextBoxA5.Enabled = True
                        TextBoxA5.BackColor = Color.Aquamarine
                    ' Score message from judge 1 with fixed positions: Mid(7,3) is the score,
                    ' Mid(11,3) technique, Mid(15,3) execution. For example "_ID1  085 030 055"
                    ' gives 85, 30 and 55. Non-numeric text gives Val 0, which counts as not
                    ' voted.
                    Case "_ID1"
                        TextBoxA1.Text = Mid(On_Dato, 5)
                        TextBoxA1.BackColor = Color.GreenYellow
                        Voti(0) = Val(Mid(On_Dato, 7, 3))
                        Tecnica(0) = Val(Mid(On_Dato, 11, 3))
                        Esecuzione(0) = Val(Mid(On_Dato, 15, 3))
                        Votazione(0) = On_Dato
                        ' Appends the judge number so the label shows arrival order, for example
                        ' "Ordine votazione: 312".
                        Lb_ordinevoto.Text = Lb_ordinevoto.Text & "1" 'ordine votazione
                    Case "_ID2"
                        TextBoxA2.Text = Mid(On_Dato, 5)
                        TextBoxA2.BackColor = Color.GreenYellow
                        Voti(1) = Val(Mid(On_Dato, 7, 3))
                        Tecnica(1) = Val(Mid(On_Dato, 11, 3))
                        Esecuzione(1) = Val(Mid(On_Dato, 15, 3))
                        Votazione(1) = On_Dato
                        Lb_ordinevoto.Text = Lb_ordinevoto.Text & "2"   'ordine votazione
                    Case "_ID3"
                        TextBoxA3.Text = Mid(On_Dato, 5)
                        TextBoxA3.BackColor = Color.GreenYellow
                        Voti(2) = Val(Mid(On_Dato, 7, 3))
                        Tecnica(2) = Val(Mid(On_Dato, 11, 3))
                        Esecuzione(2) = Val(Mid(On_Dato, 15, 3))
                        Votazione(2) = On_Dato
                        Lb_ordinevoto.Text = Lb_ordinevoto.Text & "3"    'ordine votazione
                    Case "_ID4"
                        TextBoxA4.Text = Mid(On_Dato, 5)
                        TextBoxA4.BackColor = Color.GreenYellow
                        Voti(3) = Val(Mid(On_Dato, 7, 3))
                        Tecnica(3) = Val(Mid(On_Dato, 11, 3))
                        Esecuzione(3) = Val(Mid(On_Dato, 15, 3))
                        Votazione(3) = On_Dato
                        Lb_ordinevoto.Text = Lb_ordinevoto.Text & "4" 'ordine votazione
                    Case "_ID5"
                        TextBoxA5.Text = Mid(On_Dato, 5)
                        TextBoxA5.BackColor = Color.GreenYellow
                        Voti(4) = Val(Mid(On_Dato, 7, 3))
                        Tecnica(4) = Val(Mid(On_Dato, 11, 3))
                        Esecuzione(4) = Val(Mid(On_Dato, 15, 3))
                        Votazione(4) = On_Dato
                        Lb_ordinevoto.Text = Lb_ordinevoto.Text & "5" 'ordine votazione
                End Select


                ' Recomputed only after a judge message; only the first NArbitri slots matter, so
                ' slots 4 and 5 are ignored with three judges.
                VotoTutti = True
                For i As Integer = 0 To NArbitri - 1
                    If Voti(i) = 0 Then
                        VotoTutti = False 'se un arbitro e' assente annullo e rifaccio la votazione...arbitro assente
                    End If
                Next
            End If

        Next

        '-------------------------------------------- riceve dati GG -----------------------------------
        If GesGara Then
            ' Management messages: "<OK>" confirms the connection, and "Nam:" and "Cat:" fill the
            ' athlete name and category that Memo and GestioneGara include.
            Dim j As Integer
            For j = 0 To UBound(clienteGG)
                If clienteGG(j).Available > 0 Then
                    ReDim dati(clienteGG(j).Available - 1)
                    flussoGG(j).Read(dati, 0, dati.Length)
                    On_Dato = System.Text.Encoding.UTF8.GetString(dati)
                    TextBox2.Text = TextBox2.Text & "Client(" & j.ToString & "): " & On_Dato & vbNewLine
                    Select Case Mid(On_Dato, 1, 4)
                        Case "<OK>"
                            MsgBox("Connessione Accettata a Server Gestione Gara")
                        Case "Nam:"
                            TB_Nome.Text = Mid(On_Dato, 5)
                            TB_Nome.BackColor = Color.LightBlue
                        Case "Cat:"
                            TB_categoria.Text = Mid(On_Dato, 5)
                            TB_categoria.BackColor = Color.LightBlue
                    End Select
                End If
            Next
        End If

        '--------------------- VotoTutti? Voti Calcolati -----------------------
        If VotoTutti And (Ded_validata Or Not CK_FS.Checked) Then
            ' Runs once per complete round. Afterwards all five scores are zeroed and VotoTutti is
            ' cleared, so the next round again needs every judge. Votazione is kept so FeedBack
            ' can send the raw messages back.
            Call Calcola()
            Voti(0) = 0
            Voti(1) = 0
            Voti(2) = 0
            Voti(3) = 0
            Voti(4) = 0
            VotoTutti = False
            FeedBack()
        End If

    End Sub

    ''' <summary>
    ''' Moves to the next form: logs the current one, clears the state and advances the form
    ''' counter.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call Memo()
        Call Azzera()
        NumUpDown_forma.Value = NumUpDown_forma.Value + 1
    End Sub

    ' --------- azzera la situazione per una nuova forma --------------
    Private Sub Azzera()
        ' Restores everything for a new form. Memo must run before it, because this clears the
        ' Votazione entries and the total that Memo writes.
        Dim ctl As Control

        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Then
                ' Matches TextBoxA1 to TextBoxA5 by dropping the last character of the name; only
                ' direct children of the form are scanned.
                If Mid(ctl.Name, 1, Len(ctl.Name) - 1) = "TextBoxA" Then
                    ctl.BackColor = Color.White
                    ctl.Text = "000-000"
                End If
            End If
        Next ctl
        ' Clears only the active judge slots; the zeroing after each round in Timer1 covers all
        ' five scores.
        For i As Integer = 1 To NArbitri
            Voti(i - 1) = 0
            Esecuzione(i - 1) = 0
            Tecnica(i - 1) = 0
            Votazione(i - 1) = ""
        Next
        TBUdg1.Text = "0"
        TBUdg1.ForeColor = Color.Green
        TBUdg2.Text = "0"
        TBUdg2.ForeColor = Color.Green
        TBUdg3.Text = "0"
        TBUdg3.ForeColor = Color.Green
        TBUdg4.Text = "0"
        TBUdg4.ForeColor = Color.Green
        TBUdg5.Text = "0"
        TBUdg5.ForeColor = Color.Green
        Lb_ordinevoto.Text = "Ordine votazione: "
        La_tot.Text = "000"
        La_tot.BackColor = Color.Yellow
        La_tot.ForeColor = Color.Red
        ' Keeps the log box bounded by clearing it once it passes 20000 characters.
        If TextBox2.TextLength > 20000 Then
            TextBox2.Text = ""

        End If
        VotoTutti = False
        LB_tot2atleti.Text = "000-000"
        LB_tot2atleti.Visible = False
        La_tot.Visible = True
        ' In free style the deduction must be validated again for each form before Timer1 will
        ' compute.
        TB_Deduz.Text = 0
        TB_Deduz.ForeColor = Color.Green
        Ded_validata = False

    End Sub

    '-------------------- manda dati per il FeedBack --------------------------------
    Private Sub Bt_feedback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_feedback.Click
        '------------------------------------------ montaggio dei dati  ----------------------------
        Call FeedBack()
    End Sub

    ' ------------------------------------------------------
    Private Sub FeedBack()
        ' Concatenates the raw messages of the active judges and sends the same bytes to every
        ' judge terminal; write errors are swallowed so one broken connection does not stop the
        ' rest.
        Dim VotoTotale As String = ""
        For i As Integer = 0 To NArbitri - 1
            VotoTotale = VotoTotale & Votazione(i)
        Next i
        Dim Feed_b() As Byte = System.Text.Encoding.UTF8.GetBytes(VotoTotale)
        For j As Integer = 0 To UBound(cliente)
            Try
                flusso(j).Write(Feed_b, 0, Feed_b.Length)
            Catch ex As Exception
            End Try

        Next
    End Sub
    ' ------------------------------------------------------
    Private Sub Memo()
        ' Appends one block per form: its number, date and time with category and athlete, each
        ' active judge's raw message, the total and the notes, then a separator line.
        My.Computer.FileSystem.WriteAllText(Nome_file, "--- Forma n°" & NumUpDown_forma.Text & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, DateString & "  " & TimeString & " " & TB_categoria.Text & " " & TB_Nome.Text & vbNewLine, True)
        For i As Integer = 1 To NArbitri
            My.Computer.FileSystem.WriteAllText(Nome_file, "Arb." & i.ToString & "  voti:" & Votazione(i - 1) & vbNewLine, True)
        Next i
        My.Computer.FileSystem.WriteAllText(Nome_file, " Totale : " & La_tot.Text & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, " Note : " & TB_Note.Text & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, "____________________________________________________________________________" & vbNewLine, True)

    End Sub

    '---------------------------------------- invia dati al server 
    Private Sub GestioneGara()
        ' Builds the judges' messages joined as "Arb.n  voti:...", each followed by "/", then adds
        ' the notes.
        Dim VotoTotale As String = ""
        For i As Integer = 1 To NArbitri
            VotoTotale = VotoTotale & "Arb." & i.ToString & "  voti:" & Votazione(i - 1) & "/"
        Next i
        VotoTotale = VotoTotale & TB_Note.Text
        ' Summary sent first, for example category "A", name "X", total "253" and empty notes give
        ' "A-X-253-".
        Dim ToSend As String = TB_categoria.Text & "-" & TB_Nome.Text & "-" & La_tot.Text & "-" & TB_Note.Text

        Dim Fdat() As Byte = System.Text.Encoding.UTF8.GetBytes(ToSend)
        Dim fVot() As Byte = System.Text.Encoding.UTF8.GetBytes(VotoTotale)

        ' Each management client gets two writes, summary then votes; on an error the index is
        ' shown and that stream is closed.
        For j As Integer = 0 To UBound(clienteGG)
            Try
                flussoGG(j).Write(Fdat, 0, Fdat.Length)
                flussoGG(j).Write(fVot, 0, fVot.Length)
            Catch ex As Exception
                MsgBox("errore gestore gara n°" & j)
                flussoGG(j).Close()
            End Try

        Next

    End Sub


    '------------------------------------------------------------------------------------
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox2.Text = ""
    End Sub

    '------------------------------------------------------------------------------------
    Private Sub BT_ricalcola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_ricalcola.Click
        ' Lets an operator correct scores in the TBUdg boxes and recompute. All five boxes are
        ' converted, including hidden ones, which Azzera sets to "0".
        Voti(0) = CShort(TBUdg1.Text)
        Voti(1) = CShort(TBUdg2.Text)
        Voti(2) = CShort(TBUdg3.Text)
        Voti(3) = CShort(TBUdg4.Text)
        Voti(4) = CShort(TBUdg5.Text)
        Call Calcola() ' blocco stesso nome

    End Sub

    '--------------------------- sottoprog. stesso nome per ricalcolo------------------------------
    Private Sub Calcola()
        ' Direct elimination reads each score as a preference: 0 leaves the box blank, above 50
        ' counts as BLU, anything else as RED.
        If CK_ED.Checked Then 'se e' Eliminazione diretta
            Dim VotiBlu, VotiRed As Int16
            VotiBlu = 0 : VotiRed = 0
            If Voti(0) = 0 Then
                TBUdg1.Text = ""
            ElseIf Voti(0) > 50 Then
                TBUdg1.Text = "BLU"
                TBUdg1.ForeColor = Color.Blue
                VotiBlu = VotiBlu + 1
            Else
                TBUdg1.Text = "RED"
                TBUdg1.ForeColor = Color.Red
                VotiRed = VotiRed + 1
            End If
            If Voti(1) = 0 Then
                TBUdg2.Text = ""
            ElseIf Voti(1) > 50 Then
                TBUdg2.Text = "BLU"
                TBUdg2.ForeColor = Color.Blue
                VotiBlu = VotiBlu + 1
            Else
                TBUdg2.Text = "RED"
                TBUdg2.ForeColor = Color.Red
                VotiRed = VotiRed + 1
            End If
            If Voti(2) = 0 Then
                TBUdg3.Text = ""
            ElseIf Voti(2) > 50 Then
                TBUdg3.Text = "BLU"
                TBUdg3.ForeColor = Color.Blue
                VotiBlu = VotiBlu + 1
            Else
                TBUdg3.Text = "RED"
                TBUdg3.ForeColor = Color.Red
                VotiRed = VotiRed + 1
            End If
            If Voti(3) = 0 Then
                TBUdg4.Text = ""
            ElseIf Voti(3) > 50 Then
                TBUdg4.Text = "BLU"
                TBUdg4.ForeColor = Color.Blue
                VotiBlu = VotiBlu + 1
            Else
                TBUdg4.Text = "RED"
                TBUdg4.ForeColor = Color.Red
                VotiRed = VotiRed + 1
            End If
            If Voti(4) = 0 Then
                TBUdg5.Text = ""
            ElseIf Voti(4) > 50 Then
                TBUdg5.Text = "BLU"
                TBUdg5.ForeColor = Color.Blue
                VotiBlu = VotiBlu + 1
            Else
                TBUdg5.Text = "RED"
                TBUdg5.ForeColor = Color.Red
                VotiRed = VotiRed + 1
            End If
            ' Majority wins and a tie, including no votes at all, goes to Red; for example three
            ' judges with 60, 40 and 0 give 1-1, so Red.
            If VotiBlu > VotiRed Then
                La_tot.Text = "Blu"
                La_tot.BackColor = Color.Blue
                La_tot.ForeColor = Color.GreenYellow
            Else
                La_tot.Text = "Red"
                La_tot.BackColor = Color.Red
                La_tot.ForeColor = Color.GreenYellow
            End If


        Else
            ' Points mode: shows each score, then the total.
            TBUdg1.Text = Voti(0)
            TBUdg2.Text = Voti(1)
            TBUdg3.Text = Voti(2)
            TBUdg4.Text = Voti(3)
            TBUdg5.Text = Voti(4)
            ' With three judges the three scores are summed. With five, the highest and lowest are
            ' dropped: 80, 85, 90, 75, 88 sum to 418, minus 90 and 75 gives 253. Voti.Max and
            ' Voti.Min look at all five elements.
            Select Case NArbitri
                Case 3
                    If CK_FS.Checked Then ' se e' Free Style
                        ' Free style subtracts TB_Deduz, converted implicitly from its text; for
                        ' example 253 with a deduction of 5 shows 248.
                        La_tot.Text = (Voti(0) + Voti(1) + Voti(2) - TB_Deduz.Text).ToString()
                    Else
                        La_tot.Text = (Voti(0) + Voti(1) + Voti(2)).ToString()
                    End If
                Case 5
                    If CK_FS.Checked Then ' se e' Free Style
                        La_tot.Text = (Voti(0) + Voti(1) + Voti(2) + Voti(3) + Voti(4) - Voti.Max - Voti.Min - TB_Deduz.Text).ToString()
                    Else
                        La_tot.Text = (Voti(0) + Voti(1) + Voti(2) + Voti(3) + Voti(4) - Voti.Max - Voti.Min).ToString()
                    End If
            End Select
        End If
        ' Forwarding happens on every Calcola, both the automatic one and the one from
        ' BT_ricalcola.
        If CKB_gest_Gara.Checked Then
            Call GestioneGara()
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' NArbitri changes at once, so the next vote check, log and total use three judges; the
        ' fourth and fifth judge controls are hidden.
        If RadioButton1.Checked Then
            NArbitri = 3
            TBUdg4.Visible = False
            TextBoxA4.Visible = False
            Lba4.Visible = False
            TBUdg5.Visible = False
            TextBoxA5.Visible = False
            Lba5.Visible = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            ' Five judges: the fourth and fifth judge controls become visible and count from the
            ' next vote check.
            NArbitri = 5
            TBUdg4.Visible = True
            TextBoxA4.Visible = True
            Lba4.Visible = True
            TBUdg5.Visible = True
            TextBoxA5.Visible = True
            Lba5.Visible = True
        End If
    End Sub

    ' -------------- gestione delle prove --------------
    Private Sub TB1prova_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TB1prova.MouseDoubleClick
        ' Double-click copies the current total into the first trial box of athlete 1; Bt_totale
        ' sums the three trials.
        TB1prova.Text = La_tot.Text
    End Sub

    Private Sub TB2prova_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TB2prova.MouseDoubleClick
        TB2prova.Text = La_tot.Text
    End Sub

    Private Sub TB3prova_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB3prova.DoubleClick
        TB3prova.Text = La_tot.Text
    End Sub

    Private Sub Bt_totale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_totale.Click
        ' Val turns empty or non-numeric trial boxes into 0; for example trials of 250, 260 and
        ' 255 give a total of 765.
        Dim P1A2, P2A2, P3A2 As Int16
        P1A2 = Val(TB_A2_P1.Text)
        P2A2 = Val(TB_A2_P2.Text)
        P3A2 = Val(TB_A2_P3.Text)
        Dim totA2 As Int16 = P1A2 + P2A2 + P3A2
        Dim Tot1 As Int16
        Dim P1A1, P2A1, P3A1 As Int16
        P1A1 = Val(TB1prova.Text)
        P2A1 = Val(TB2prova.Text)
        P3A1 = Val(TB3prova.Text)
        Tot1 = P1A1 + P2A1 + P3A1

        ' With alternate forms both athletes' totals appear as, for example, "765-740" in
        ' LB_tot2atleti and La_tot is hidden; otherwise La_tot shows athlete 1's sum in blue.
        If CB_forme_alt.Checked Then
            LB_tot2atleti.Text = Tot1.ToString & "-" & totA2.ToString
            LB_tot2atleti.Visible = True
            La_tot.Visible = False
        Else
            La_tot.ForeColor = Color.Blue
            La_tot.Text = Tot1.ToString
            La_tot.Visible = True
            LB_tot2atleti.Visible = False
        End If

    End Sub

    Private Sub CKB_gest_Gara_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKB_gest_Gara.CheckedChanged
    End Sub




    ''' <summary>
    ''' Same copy of the current total, for athlete 2's first trial.
    ''' </summary>
    Private Sub TB_A2_P1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_A2_P1.DoubleClick
        TB_A2_P1.Text = La_tot.Text
    End Sub

    Private Sub TB_A2_P2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_A2_P2.DoubleClick
        TB_A2_P2.Text = La_tot.Text
    End Sub

    Private Sub TB_A2_P3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_A2_P3.DoubleClick
        TB_A2_P3.Text = La_tot.Text
    End Sub

    Private Sub CB_forme_alt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_forme_alt.CheckedChanged
        ' The second athlete's trial boxes and their label are shown only in alternate forms mode.
        TB_A2_P1.Visible = CB_forme_alt.Checked
        TB_A2_P2.Visible = CB_forme_alt.Checked
        TB_A2_P3.Visible = CB_forme_alt.Checked
        Label7.Visible = CB_forme_alt.Checked
    End Sub


    Private Sub Chiude_Notepad()

        Dim nomeprogcod As String = "notepad"

        Dim lvwItem As ListViewItem
        ListView1.Items.Clear()
        Dim processes() As Process
        Dim proc As Process
        processes = Process.GetProcessesByName(nomeprogcod)
        For Each proc In processes
            lvwItem = Me.ListView1.Items.Add(proc.MainWindowTitle)
            lvwItem.SubItems.Add(proc.Id.ToString)
        Next
        Try
            For Each proc In processes
                proc.CloseMainWindow()
                proc.WaitForExit()
            Next
        Catch ex As NullReferenceException

        End Try
    End Sub

    Private Sub Default_values()
        ' Resets to five judges with all modes off and writes each value in the order Form1_Load
        ' reads; the first write overwrites any partial file.
        NArbitri = 5
        RadioButton2.Checked = True
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", NArbitri & vbNewLine, False)
        CKB_gest_Gara.Checked = False
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", CKB_gest_Gara.Checked & vbNewLine, True)
        CB_forme_alt.Checked = False
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", CB_forme_alt.Checked & vbNewLine, True)
        CK_ED.Checked = False
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", CK_ED.Checked & vbNewLine, True)
        CK_FS.Checked = False

        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\FormeMU-FS.CFG", CK_FS.Checked & vbNewLine, True)
    End Sub

    Private Sub TB_Deduz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_Deduz.Click
        'campo deduzione riguastato
        TB_Deduz.ForeColor = Color.Green
        Ded_validata = False
    End Sub

    Private Sub CK_FS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK_FS.CheckedChanged
        ' Deduction controls are shown only in free style mode.
        TB_Deduz.Visible = CK_FS.Checked
        LB_deduz.Visible = CK_FS.Checked
    End Sub

    Private Sub TB_Deduz_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_Deduz.Validated
        ' Leaving the field after a successful validation marks it confirmed (blue) and lets
        ' Timer1 compute once all judges have voted.
        TB_Deduz.ForeColor = Color.Blue
        Ded_validata = True
    End Sub
End Class

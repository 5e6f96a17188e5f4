<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBoxA1 = New System.Windows.Forms.TextBox
        Me.TextBoxA2 = New System.Windows.Forms.TextBox
        Me.TextBoxA3 = New System.Windows.Forms.TextBox
        Me.TextBoxA4 = New System.Windows.Forms.TextBox
        Me.TextBoxA5 = New System.Windows.Forms.TextBox
        Me.La_tot = New System.Windows.Forms.Label
        Me.Bt_feedback = New System.Windows.Forms.Button
        Me.NumUpDown_forma = New System.Windows.Forms.NumericUpDown
        Me.TB_categoria = New System.Windows.Forms.TextBox
        Me.TB_Nome = New System.Windows.Forms.TextBox
        Me.TB_Note = New System.Windows.Forms.TextBox
        Me.BT_ricalcola = New System.Windows.Forms.Button
        Me.Lb_ordinevoto = New System.Windows.Forms.Label
        Me.GroupBox_param = New System.Windows.Forms.GroupBox
        Me.CK_FS = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CB_forme_alt = New System.Windows.Forms.CheckBox
        Me.CKB_gest_Gara = New System.Windows.Forms.CheckBox
        Me.CK_ED = New System.Windows.Forms.CheckBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.L_IP = New System.Windows.Forms.Label
        Me.L_nomePC = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TBUdg1 = New System.Windows.Forms.TextBox
        Me.TBUdg2 = New System.Windows.Forms.TextBox
        Me.TBUdg3 = New System.Windows.Forms.TextBox
        Me.TBUdg4 = New System.Windows.Forms.TextBox
        Me.TBUdg5 = New System.Windows.Forms.TextBox
        Me.Bt_totale = New System.Windows.Forms.Button
        Me.Lba4 = New System.Windows.Forms.Label
        Me.Lba1 = New System.Windows.Forms.Label
        Me.Lba2 = New System.Windows.Forms.Label
        Me.Lba3 = New System.Windows.Forms.Label
        Me.Lba5 = New System.Windows.Forms.Label
        Me.LB_tot2atleti = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TB_A2_P3 = New System.Windows.Forms.TextBox
        Me.TB_A2_P1 = New System.Windows.Forms.TextBox
        Me.TB_A2_P2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TB3prova = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TB2prova = New System.Windows.Forms.TextBox
        Me.TB1prova = New System.Windows.Forms.TextBox
        Me.TB_Deduz = New System.Windows.Forms.TextBox
        Me.LB_deduz = New System.Windows.Forms.Label
        CType(Me.NumUpDown_forma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_param.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'Timer2
        '
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button2.Location = New System.Drawing.Point(908, 676)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 31)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "NUOVO"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBoxA1
        '
        Me.TextBoxA1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TextBoxA1.BackColor = System.Drawing.Color.White
        Me.TextBoxA1.Location = New System.Drawing.Point(428, 469)
        Me.TextBoxA1.Name = "TextBoxA1"
        Me.TextBoxA1.Size = New System.Drawing.Size(173, 23)
        Me.TextBoxA1.TabIndex = 5
        '
        'TextBoxA2
        '
        Me.TextBoxA2.Location = New System.Drawing.Point(9, 469)
        Me.TextBoxA2.Name = "TextBoxA2"
        Me.TextBoxA2.Size = New System.Drawing.Size(173, 23)
        Me.TextBoxA2.TabIndex = 10
        '
        'TextBoxA3
        '
        Me.TextBoxA3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TextBoxA3.Location = New System.Drawing.Point(823, 469)
        Me.TextBoxA3.Name = "TextBoxA3"
        Me.TextBoxA3.Size = New System.Drawing.Size(173, 23)
        Me.TextBoxA3.TabIndex = 11
        '
        'TextBoxA4
        '
        Me.TextBoxA4.Location = New System.Drawing.Point(12, 282)
        Me.TextBoxA4.Name = "TextBoxA4"
        Me.TextBoxA4.Size = New System.Drawing.Size(173, 23)
        Me.TextBoxA4.TabIndex = 12
        '
        'TextBoxA5
        '
        Me.TextBoxA5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TextBoxA5.Location = New System.Drawing.Point(824, 282)
        Me.TextBoxA5.Name = "TextBoxA5"
        Me.TextBoxA5.Size = New System.Drawing.Size(173, 23)
        Me.TextBoxA5.TabIndex = 13
        '
        'La_tot
        '
        Me.La_tot.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.La_tot.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.La_tot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.La_tot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.La_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 159.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.La_tot.ForeColor = System.Drawing.Color.Red
        Me.La_tot.Location = New System.Drawing.Point(201, 119)
        Me.La_tot.Name = "La_tot"
        Me.La_tot.Size = New System.Drawing.Size(600, 243)
        Me.La_tot.TabIndex = 16
        Me.La_tot.Text = "000"
        Me.La_tot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bt_feedback
        '
        Me.Bt_feedback.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Bt_feedback.Enabled = False
        Me.Bt_feedback.Location = New System.Drawing.Point(908, 602)
        Me.Bt_feedback.Name = "Bt_feedback"
        Me.Bt_feedback.Size = New System.Drawing.Size(89, 31)
        Me.Bt_feedback.TabIndex = 21
        Me.Bt_feedback.Text = "FeedBack"
        Me.Bt_feedback.UseVisualStyleBackColor = True
        '
        'NumUpDown_forma
        '
        Me.NumUpDown_forma.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.NumUpDown_forma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumUpDown_forma.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumUpDown_forma.ForeColor = System.Drawing.Color.Blue
        Me.NumUpDown_forma.Location = New System.Drawing.Point(880, 7)
        Me.NumUpDown_forma.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumUpDown_forma.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumUpDown_forma.Name = "NumUpDown_forma"
        Me.NumUpDown_forma.Size = New System.Drawing.Size(117, 75)
        Me.NumUpDown_forma.TabIndex = 23
        Me.NumUpDown_forma.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'TB_categoria
        '
        Me.TB_categoria.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TB_categoria.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TB_categoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_categoria.ForeColor = System.Drawing.Color.Blue
        Me.TB_categoria.Location = New System.Drawing.Point(12, 7)
        Me.TB_categoria.Name = "TB_categoria"
        Me.TB_categoria.Size = New System.Drawing.Size(378, 46)
        Me.TB_categoria.TabIndex = 24
        Me.TB_categoria.Text = "Categoria"
        '
        'TB_Nome
        '
        Me.TB_Nome.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TB_Nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Nome.Location = New System.Drawing.Point(168, 547)
        Me.TB_Nome.Name = "TB_Nome"
        Me.TB_Nome.Size = New System.Drawing.Size(596, 49)
        Me.TB_Nome.TabIndex = 25
        Me.TB_Nome.Text = "Nome Atleta"
        Me.TB_Nome.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_Note
        '
        Me.TB_Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TB_Note.Location = New System.Drawing.Point(12, 636)
        Me.TB_Note.Multiline = True
        Me.TB_Note.Name = "TB_Note"
        Me.TB_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_Note.Size = New System.Drawing.Size(144, 82)
        Me.TB_Note.TabIndex = 26
        Me.TB_Note.Text = "Note: nessuna"
        '
        'BT_ricalcola
        '
        Me.BT_ricalcola.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.BT_ricalcola.Location = New System.Drawing.Point(907, 639)
        Me.BT_ricalcola.Name = "BT_ricalcola"
        Me.BT_ricalcola.Size = New System.Drawing.Size(89, 31)
        Me.BT_ricalcola.TabIndex = 27
        Me.BT_ricalcola.Text = "Ricalcola"
        Me.BT_ricalcola.UseVisualStyleBackColor = True
        '
        'Lb_ordinevoto
        '
        Me.Lb_ordinevoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_ordinevoto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lb_ordinevoto.Location = New System.Drawing.Point(3, 547)
        Me.Lb_ordinevoto.Name = "Lb_ordinevoto"
        Me.Lb_ordinevoto.Size = New System.Drawing.Size(159, 86)
        Me.Lb_ordinevoto.TabIndex = 28
        Me.Lb_ordinevoto.Text = "Ordine votazione: 12345"
        Me.Lb_ordinevoto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_param
        '
        Me.GroupBox_param.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox_param.Controls.Add(Me.CK_FS)
        Me.GroupBox_param.Controls.Add(Me.Label2)
        Me.GroupBox_param.Controls.Add(Me.CB_forme_alt)
        Me.GroupBox_param.Controls.Add(Me.CKB_gest_Gara)
        Me.GroupBox_param.Controls.Add(Me.CK_ED)
        Me.GroupBox_param.Controls.Add(Me.TextBox2)
        Me.GroupBox_param.Controls.Add(Me.GroupBox1)
        Me.GroupBox_param.Controls.Add(Me.L_IP)
        Me.GroupBox_param.Controls.Add(Me.L_nomePC)
        Me.GroupBox_param.Location = New System.Drawing.Point(162, 604)
        Me.GroupBox_param.Name = "GroupBox_param"
        Me.GroupBox_param.Size = New System.Drawing.Size(602, 106)
        Me.GroupBox_param.TabIndex = 29
        Me.GroupBox_param.TabStop = False
        Me.GroupBox_param.Text = "Parametri"
        Me.GroupBox_param.Visible = False
        '
        'CK_FS
        '
        Me.CK_FS.AutoSize = True
        Me.CK_FS.Location = New System.Drawing.Point(177, 82)
        Me.CK_FS.Name = "CK_FS"
        Me.CK_FS.Size = New System.Drawing.Size(104, 21)
        Me.CK_FS.TabIndex = 36
        Me.CK_FS.Text = "Free Style"
        Me.CK_FS.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(337, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Label2"
        '
        'CB_forme_alt
        '
        Me.CB_forme_alt.AutoSize = True
        Me.CB_forme_alt.Location = New System.Drawing.Point(10, 58)
        Me.CB_forme_alt.Name = "CB_forme_alt"
        Me.CB_forme_alt.Size = New System.Drawing.Size(145, 21)
        Me.CB_forme_alt.TabIndex = 34
        Me.CB_forme_alt.Text = "Forme alternate"
        Me.CB_forme_alt.UseVisualStyleBackColor = True
        '
        'CKB_gest_Gara
        '
        Me.CKB_gest_Gara.AutoSize = True
        Me.CKB_gest_Gara.Location = New System.Drawing.Point(10, 82)
        Me.CKB_gest_Gara.Name = "CKB_gest_Gara"
        Me.CKB_gest_Gara.Size = New System.Drawing.Size(136, 21)
        Me.CKB_gest_Gara.TabIndex = 33
        Me.CKB_gest_Gara.Text = "Gestione Gara"
        Me.CKB_gest_Gara.UseVisualStyleBackColor = True
        '
        'CK_ED
        '
        Me.CK_ED.AutoSize = True
        Me.CK_ED.Location = New System.Drawing.Point(9, 34)
        Me.CK_ED.Name = "CK_ED"
        Me.CK_ED.Size = New System.Drawing.Size(175, 21)
        Me.CK_ED.TabIndex = 32
        Me.CK_ED.Text = "Eliminazione Diretta"
        Me.CK_ED.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(317, 16)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(279, 63)
        Me.TextBox2.TabIndex = 30
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(177, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(119, 41)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "N°Arbitri"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(49, 18)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(38, 21)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "5"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(7, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(38, 21)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "3"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'L_IP
        '
        Me.L_IP.AutoSize = True
        Me.L_IP.Location = New System.Drawing.Point(174, 18)
        Me.L_IP.Name = "L_IP"
        Me.L_IP.Size = New System.Drawing.Size(122, 17)
        Me.L_IP.TabIndex = 27
        Me.L_IP.Text = "192.168.xxx.yyy"
        '
        'L_nomePC
        '
        Me.L_nomePC.AutoSize = True
        Me.L_nomePC.Location = New System.Drawing.Point(6, 18)
        Me.L_nomePC.Name = "L_nomePC"
        Me.L_nomePC.Size = New System.Drawing.Size(88, 17)
        Me.L_nomePC.TabIndex = 26
        Me.L_nomePC.Text = "CiaoMondo"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(429, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(127, 104)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'TBUdg1
        '
        Me.TBUdg1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TBUdg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TBUdg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBUdg1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TBUdg1.Location = New System.Drawing.Point(429, 369)
        Me.TBUdg1.Name = "TBUdg1"
        Me.TBUdg1.Size = New System.Drawing.Size(172, 98)
        Me.TBUdg1.TabIndex = 32
        Me.TBUdg1.Text = "Udg1"
        Me.TBUdg1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBUdg2
        '
        Me.TBUdg2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TBUdg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBUdg2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TBUdg2.Location = New System.Drawing.Point(9, 369)
        Me.TBUdg2.Name = "TBUdg2"
        Me.TBUdg2.Size = New System.Drawing.Size(172, 98)
        Me.TBUdg2.TabIndex = 33
        Me.TBUdg2.Text = "Udg2"
        Me.TBUdg2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBUdg3
        '
        Me.TBUdg3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TBUdg3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TBUdg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBUdg3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TBUdg3.Location = New System.Drawing.Point(825, 369)
        Me.TBUdg3.Name = "TBUdg3"
        Me.TBUdg3.Size = New System.Drawing.Size(172, 98)
        Me.TBUdg3.TabIndex = 34
        Me.TBUdg3.Text = "Udg3"
        Me.TBUdg3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBUdg4
        '
        Me.TBUdg4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TBUdg4.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBUdg4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TBUdg4.Location = New System.Drawing.Point(9, 181)
        Me.TBUdg4.Name = "TBUdg4"
        Me.TBUdg4.Size = New System.Drawing.Size(172, 98)
        Me.TBUdg4.TabIndex = 35
        Me.TBUdg4.Text = "Udg4"
        Me.TBUdg4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBUdg5
        '
        Me.TBUdg5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TBUdg5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TBUdg5.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBUdg5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TBUdg5.Location = New System.Drawing.Point(824, 181)
        Me.TBUdg5.Name = "TBUdg5"
        Me.TBUdg5.Size = New System.Drawing.Size(172, 98)
        Me.TBUdg5.TabIndex = 36
        Me.TBUdg5.Text = "Udg5"
        Me.TBUdg5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Bt_totale
        '
        Me.Bt_totale.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Bt_totale.Location = New System.Drawing.Point(908, 562)
        Me.Bt_totale.Name = "Bt_totale"
        Me.Bt_totale.Size = New System.Drawing.Size(89, 31)
        Me.Bt_totale.TabIndex = 39
        Me.Bt_totale.Text = "Totale"
        Me.Bt_totale.UseVisualStyleBackColor = True
        '
        'Lba4
        '
        Me.Lba4.AutoSize = True
        Me.Lba4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lba4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lba4.Location = New System.Drawing.Point(70, 308)
        Me.Lba4.Name = "Lba4"
        Me.Lba4.Size = New System.Drawing.Size(50, 54)
        Me.Lba4.TabIndex = 40
        Me.Lba4.Text = "4"
        '
        'Lba1
        '
        Me.Lba1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Lba1.AutoSize = True
        Me.Lba1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lba1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lba1.Location = New System.Drawing.Point(493, 493)
        Me.Lba1.Name = "Lba1"
        Me.Lba1.Size = New System.Drawing.Size(50, 54)
        Me.Lba1.TabIndex = 41
        Me.Lba1.Text = "1"
        '
        'Lba2
        '
        Me.Lba2.AutoSize = True
        Me.Lba2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lba2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lba2.Location = New System.Drawing.Point(70, 495)
        Me.Lba2.Name = "Lba2"
        Me.Lba2.Size = New System.Drawing.Size(50, 54)
        Me.Lba2.TabIndex = 42
        Me.Lba2.Text = "2"
        '
        'Lba3
        '
        Me.Lba3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lba3.AutoSize = True
        Me.Lba3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lba3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lba3.Location = New System.Drawing.Point(910, 495)
        Me.Lba3.Name = "Lba3"
        Me.Lba3.Size = New System.Drawing.Size(50, 54)
        Me.Lba3.TabIndex = 43
        Me.Lba3.Text = "3"
        '
        'Lba5
        '
        Me.Lba5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lba5.AutoSize = True
        Me.Lba5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lba5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lba5.Location = New System.Drawing.Point(883, 308)
        Me.Lba5.Name = "Lba5"
        Me.Lba5.Size = New System.Drawing.Size(50, 54)
        Me.Lba5.TabIndex = 44
        Me.Lba5.Text = "5"
        '
        'LB_tot2atleti
        '
        Me.LB_tot2atleti.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LB_tot2atleti.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LB_tot2atleti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_tot2atleti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_tot2atleti.Font = New System.Drawing.Font("Microsoft Sans Serif", 120.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB_tot2atleti.ForeColor = System.Drawing.Color.Blue
        Me.LB_tot2atleti.Location = New System.Drawing.Point(37, 116)
        Me.LB_tot2atleti.Name = "LB_tot2atleti"
        Me.LB_tot2atleti.Size = New System.Drawing.Size(932, 250)
        Me.LB_tot2atleti.TabIndex = 54
        Me.LB_tot2atleti.Text = "000-000"
        Me.LB_tot2atleti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(643, 7)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(121, 97)
        Me.ListView1.TabIndex = 56
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TB_A2_P3)
        Me.GroupBox2.Controls.Add(Me.TB_A2_P1)
        Me.GroupBox2.Controls.Add(Me.TB_A2_P2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TB3prova)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TB2prova)
        Me.GroupBox2.Controls.Add(Me.TB1prova)
        Me.GroupBox2.Location = New System.Drawing.Point(770, 535)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(134, 182)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Prove"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Purple
        Me.Label7.Location = New System.Drawing.Point(79, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 20)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "A2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label6.Location = New System.Drawing.Point(20, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 20)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "A1"
        '
        'TB_A2_P3
        '
        Me.TB_A2_P3.Location = New System.Drawing.Point(77, 132)
        Me.TB_A2_P3.Name = "TB_A2_P3"
        Me.TB_A2_P3.Size = New System.Drawing.Size(48, 23)
        Me.TB_A2_P3.TabIndex = 62
        '
        'TB_A2_P1
        '
        Me.TB_A2_P1.Location = New System.Drawing.Point(76, 45)
        Me.TB_A2_P1.Name = "TB_A2_P1"
        Me.TB_A2_P1.Size = New System.Drawing.Size(49, 23)
        Me.TB_A2_P1.TabIndex = 61
        '
        'TB_A2_P2
        '
        Me.TB_A2_P2.Location = New System.Drawing.Point(76, 88)
        Me.TB_A2_P2.Name = "TB_A2_P2"
        Me.TB_A2_P2.Size = New System.Drawing.Size(49, 23)
        Me.TB_A2_P2.TabIndex = 60
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(44, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 17)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "3°Prova"
        '
        'TB3prova
        '
        Me.TB3prova.Location = New System.Drawing.Point(12, 130)
        Me.TB3prova.Name = "TB3prova"
        Me.TB3prova.Size = New System.Drawing.Size(49, 23)
        Me.TB3prova.TabIndex = 58
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "2°Prova"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 17)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "1°Prova"
        '
        'TB2prova
        '
        Me.TB2prova.Location = New System.Drawing.Point(12, 86)
        Me.TB2prova.Name = "TB2prova"
        Me.TB2prova.Size = New System.Drawing.Size(48, 23)
        Me.TB2prova.TabIndex = 55
        '
        'TB1prova
        '
        Me.TB1prova.Location = New System.Drawing.Point(12, 45)
        Me.TB1prova.Name = "TB1prova"
        Me.TB1prova.Size = New System.Drawing.Size(49, 23)
        Me.TB1prova.TabIndex = 54
        '
        'TB_Deduz
        '
        Me.TB_Deduz.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TB_Deduz.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Deduz.Location = New System.Drawing.Point(432, 630)
        Me.TB_Deduz.Name = "TB_Deduz"
        Me.TB_Deduz.Size = New System.Drawing.Size(172, 98)
        Me.TB_Deduz.TabIndex = 58
        Me.TB_Deduz.Text = "000"
        Me.TB_Deduz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TB_Deduz.Visible = False
        '
        'LB_deduz
        '
        Me.LB_deduz.AutoSize = True
        Me.LB_deduz.Location = New System.Drawing.Point(476, 599)
        Me.LB_deduz.Name = "LB_deduz"
        Me.LB_deduz.Size = New System.Drawing.Size(80, 17)
        Me.LB_deduz.TabIndex = 59
        Me.LB_deduz.Text = "Deduzioni"
        Me.LB_deduz.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1006, 721)
        Me.Controls.Add(Me.TB_Deduz)
        Me.Controls.Add(Me.LB_deduz)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Lba5)
        Me.Controls.Add(Me.Lba3)
        Me.Controls.Add(Me.Lba2)
        Me.Controls.Add(Me.Lba1)
        Me.Controls.Add(Me.Lba4)
        Me.Controls.Add(Me.Bt_totale)
        Me.Controls.Add(Me.TBUdg5)
        Me.Controls.Add(Me.TBUdg4)
        Me.Controls.Add(Me.TBUdg3)
        Me.Controls.Add(Me.TBUdg2)
        Me.Controls.Add(Me.TBUdg1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox_param)
        Me.Controls.Add(Me.Lb_ordinevoto)
        Me.Controls.Add(Me.BT_ricalcola)
        Me.Controls.Add(Me.TB_Note)
        Me.Controls.Add(Me.TB_Nome)
        Me.Controls.Add(Me.TB_categoria)
        Me.Controls.Add(Me.NumUpDown_forma)
        Me.Controls.Add(Me.Bt_feedback)
        Me.Controls.Add(Me.La_tot)
        Me.Controls.Add(Me.TextBoxA5)
        Me.Controls.Add(Me.TextBoxA4)
        Me.Controls.Add(Me.TextBoxA3)
        Me.Controls.Add(Me.TextBoxA2)
        Me.Controls.Add(Me.TextBoxA1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.LB_tot2atleti)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ServerFormeGG-FS V.7 - 31Mar2017 ing.Mario Bianchi"
        CType(Me.NumUpDown_forma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_param.ResumeLayout(False)
        Me.GroupBox_param.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBoxA1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxA2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxA3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxA4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxA5 As System.Windows.Forms.TextBox
    Friend WithEvents La_tot As System.Windows.Forms.Label
    Friend WithEvents Bt_feedback As System.Windows.Forms.Button
    Friend WithEvents NumUpDown_forma As System.Windows.Forms.NumericUpDown
    Friend WithEvents TB_categoria As System.Windows.Forms.TextBox
    Friend WithEvents TB_Nome As System.Windows.Forms.TextBox
    Friend WithEvents TB_Note As System.Windows.Forms.TextBox
    Friend WithEvents BT_ricalcola As System.Windows.Forms.Button
    Friend WithEvents Lb_ordinevoto As System.Windows.Forms.Label
    Friend WithEvents GroupBox_param As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents L_IP As System.Windows.Forms.Label
    Friend WithEvents L_nomePC As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TBUdg1 As System.Windows.Forms.TextBox
    Friend WithEvents TBUdg2 As System.Windows.Forms.TextBox
    Friend WithEvents TBUdg3 As System.Windows.Forms.TextBox
    Friend WithEvents TBUdg4 As System.Windows.Forms.TextBox
    Friend WithEvents TBUdg5 As System.Windows.Forms.TextBox
    Friend WithEvents CK_ED As System.Windows.Forms.CheckBox
    Friend WithEvents Bt_totale As System.Windows.Forms.Button
    Friend WithEvents Lba4 As System.Windows.Forms.Label
    Friend WithEvents Lba1 As System.Windows.Forms.Label
    Friend WithEvents Lba2 As System.Windows.Forms.Label
    Friend WithEvents Lba3 As System.Windows.Forms.Label
    Friend WithEvents Lba5 As System.Windows.Forms.Label
    Friend WithEvents CKB_gest_Gara As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CB_forme_alt As System.Windows.Forms.CheckBox
    Friend WithEvents LB_tot2atleti As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TB_A2_P3 As System.Windows.Forms.TextBox
    Friend WithEvents TB_A2_P1 As System.Windows.Forms.TextBox
    Friend WithEvents TB_A2_P2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TB3prova As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB2prova As System.Windows.Forms.TextBox
    Friend WithEvents TB1prova As System.Windows.Forms.TextBox
    Friend WithEvents CK_FS As System.Windows.Forms.CheckBox
    Friend WithEvents TB_Deduz As System.Windows.Forms.TextBox
    Friend WithEvents LB_deduz As System.Windows.Forms.Label

End Class

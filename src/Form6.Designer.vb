<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form6))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5_5 = New System.Windows.Forms.Label()
        Me.Label5_4 = New System.Windows.Forms.Label()
        Me.Label5_3 = New System.Windows.Forms.Label()
        Me.Label5_2 = New System.Windows.Forms.Label()
        Me.Label5_1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label12_2_11 = New System.Windows.Forms.Label()
        Me.Label12_2_10 = New System.Windows.Forms.Label()
        Me.Label12_2_9 = New System.Windows.Forms.Label()
        Me.Label12_2_8 = New System.Windows.Forms.Label()
        Me.Label12_2_7 = New System.Windows.Forms.Label()
        Me.Label12_2_6 = New System.Windows.Forms.Label()
        Me.Label12_2_5 = New System.Windows.Forms.Label()
        Me.Label12_2_4 = New System.Windows.Forms.Label()
        Me.Label12_1_11 = New System.Windows.Forms.Label()
        Me.Label12_1_10 = New System.Windows.Forms.Label()
        Me.Label12_1_9 = New System.Windows.Forms.Label()
        Me.Label12_1_8 = New System.Windows.Forms.Label()
        Me.Label12_1_7 = New System.Windows.Forms.Label()
        Me.Label12_1_6 = New System.Windows.Forms.Label()
        Me.Label12_1_5 = New System.Windows.Forms.Label()
        Me.Label12_1_4 = New System.Windows.Forms.Label()
        Me.Label12_2_3 = New System.Windows.Forms.Label()
        Me.Label12_1_3 = New System.Windows.Forms.Label()
        Me.Label12_2_2 = New System.Windows.Forms.Label()
        Me.Label12_1_2 = New System.Windows.Forms.Label()
        Me.Label12_2_1 = New System.Windows.Forms.Label()
        Me.Label12_1_1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout
        Me.Panel2.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ContextMenuStrip1.SuspendLayout
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.MistyRose
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(433, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "La"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.UseCompatibleTextRendering = true
        Me.Label1.Visible = false
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label5_5)
        Me.Panel1.Controls.Add(Me.Label5_4)
        Me.Panel1.Controls.Add(Me.Label5_3)
        Me.Panel1.Controls.Add(Me.Label5_2)
        Me.Panel1.Controls.Add(Me.Label5_1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(108, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(133, 133)
        Me.Panel1.TabIndex = 1
        Me.Panel1.Visible = false
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom),System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(0, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5_5
        '
        Me.Label5_5.BackColor = System.Drawing.Color.Yellow
        Me.Label5_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5_5.Location = New System.Drawing.Point(47, 2)
        Me.Label5_5.Name = "Label5_5"
        Me.Label5_5.Size = New System.Drawing.Size(15, 15)
        Me.Label5_5.TabIndex = 7
        Me.Label5_5.Text = "Label5_5"
        '
        'Label5_4
        '
        Me.Label5_4.BackColor = System.Drawing.Color.Yellow
        Me.Label5_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5_4.Location = New System.Drawing.Point(64, 2)
        Me.Label5_4.Name = "Label5_4"
        Me.Label5_4.Size = New System.Drawing.Size(15, 15)
        Me.Label5_4.TabIndex = 6
        Me.Label5_4.Text = "Label5_4"
        '
        'Label5_3
        '
        Me.Label5_3.BackColor = System.Drawing.Color.Yellow
        Me.Label5_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5_3.Location = New System.Drawing.Point(81, 2)
        Me.Label5_3.Name = "Label5_3"
        Me.Label5_3.Size = New System.Drawing.Size(15, 15)
        Me.Label5_3.TabIndex = 5
        Me.Label5_3.Text = "Label5_3"
        '
        'Label5_2
        '
        Me.Label5_2.BackColor = System.Drawing.Color.Yellow
        Me.Label5_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5_2.Location = New System.Drawing.Point(98, 2)
        Me.Label5_2.Name = "Label5_2"
        Me.Label5_2.Size = New System.Drawing.Size(15, 15)
        Me.Label5_2.TabIndex = 4
        Me.Label5_2.Text = "Label5_2"
        '
        'Label5_1
        '
        Me.Label5_1.BackColor = System.Drawing.Color.Yellow
        Me.Label5_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5_1.Location = New System.Drawing.Point(115, 2)
        Me.Label5_1.Name = "Label5_1"
        Me.Label5_1.Size = New System.Drawing.Size(15, 15)
        Me.Label5_1.TabIndex = 3
        Me.Label5_1.Text = "Label5_1"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(2, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Valverde"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(2, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "111"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 36!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 60)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "La"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(394, 45)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 27)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Inglês"
        Me.Button1.UseVisualStyleBackColor = true
        Me.Button1.Visible = false
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(475, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Label6"
        Me.Label6.Visible = false
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(397, 211)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(69, 29)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Português"
        Me.Button2.UseVisualStyleBackColor = true
        Me.Button2.Visible = false
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.Panel2.Controls.Add(Me.Label12_2_11)
        Me.Panel2.Controls.Add(Me.Label12_2_10)
        Me.Panel2.Controls.Add(Me.Label12_2_9)
        Me.Panel2.Controls.Add(Me.Label12_2_8)
        Me.Panel2.Controls.Add(Me.Label12_2_7)
        Me.Panel2.Controls.Add(Me.Label12_2_6)
        Me.Panel2.Controls.Add(Me.Label12_2_5)
        Me.Panel2.Controls.Add(Me.Label12_2_4)
        Me.Panel2.Controls.Add(Me.Label12_1_11)
        Me.Panel2.Controls.Add(Me.Label12_1_10)
        Me.Panel2.Controls.Add(Me.Label12_1_9)
        Me.Panel2.Controls.Add(Me.Label12_1_8)
        Me.Panel2.Controls.Add(Me.Label12_1_7)
        Me.Panel2.Controls.Add(Me.Label12_1_6)
        Me.Panel2.Controls.Add(Me.Label12_1_5)
        Me.Panel2.Controls.Add(Me.Label12_1_4)
        Me.Panel2.Controls.Add(Me.Label12_2_3)
        Me.Panel2.Controls.Add(Me.Label12_1_3)
        Me.Panel2.Controls.Add(Me.Label12_2_2)
        Me.Panel2.Controls.Add(Me.Label12_1_2)
        Me.Panel2.Controls.Add(Me.Label12_2_1)
        Me.Panel2.Controls.Add(Me.Label12_1_1)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1083, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(170, 246)
        Me.Panel2.TabIndex = 5
        '
        'Label12_2_11
        '
        Me.Label12_2_11.AutoSize = true
        Me.Label12_2_11.Location = New System.Drawing.Point(96, 218)
        Me.Label12_2_11.Name = "Label12_2_11"
        Me.Label12_2_11.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_11.TabIndex = 26
        Me.Label12_2_11.Text = "Label12"
        '
        'Label12_2_10
        '
        Me.Label12_2_10.AutoSize = true
        Me.Label12_2_10.Location = New System.Drawing.Point(96, 206)
        Me.Label12_2_10.Name = "Label12_2_10"
        Me.Label12_2_10.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_10.TabIndex = 25
        Me.Label12_2_10.Text = "Label12"
        '
        'Label12_2_9
        '
        Me.Label12_2_9.AutoSize = true
        Me.Label12_2_9.Location = New System.Drawing.Point(96, 193)
        Me.Label12_2_9.Name = "Label12_2_9"
        Me.Label12_2_9.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_9.TabIndex = 24
        Me.Label12_2_9.Text = "Label12"
        '
        'Label12_2_8
        '
        Me.Label12_2_8.AutoSize = true
        Me.Label12_2_8.Location = New System.Drawing.Point(96, 180)
        Me.Label12_2_8.Name = "Label12_2_8"
        Me.Label12_2_8.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_8.TabIndex = 23
        Me.Label12_2_8.Text = "Label12"
        '
        'Label12_2_7
        '
        Me.Label12_2_7.AutoSize = true
        Me.Label12_2_7.Location = New System.Drawing.Point(96, 167)
        Me.Label12_2_7.Name = "Label12_2_7"
        Me.Label12_2_7.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_7.TabIndex = 22
        Me.Label12_2_7.Text = "Label12"
        '
        'Label12_2_6
        '
        Me.Label12_2_6.AutoSize = true
        Me.Label12_2_6.Location = New System.Drawing.Point(96, 154)
        Me.Label12_2_6.Name = "Label12_2_6"
        Me.Label12_2_6.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_6.TabIndex = 21
        Me.Label12_2_6.Text = "Label12"
        '
        'Label12_2_5
        '
        Me.Label12_2_5.AutoSize = true
        Me.Label12_2_5.Location = New System.Drawing.Point(96, 141)
        Me.Label12_2_5.Name = "Label12_2_5"
        Me.Label12_2_5.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_5.TabIndex = 20
        Me.Label12_2_5.Text = "Label12"
        '
        'Label12_2_4
        '
        Me.Label12_2_4.AutoSize = true
        Me.Label12_2_4.Location = New System.Drawing.Point(96, 128)
        Me.Label12_2_4.Name = "Label12_2_4"
        Me.Label12_2_4.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_4.TabIndex = 19
        Me.Label12_2_4.Text = "Label12"
        '
        'Label12_1_11
        '
        Me.Label12_1_11.AutoSize = true
        Me.Label12_1_11.Location = New System.Drawing.Point(14, 219)
        Me.Label12_1_11.Name = "Label12_1_11"
        Me.Label12_1_11.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_11.TabIndex = 18
        Me.Label12_1_11.Text = "Label12"
        '
        'Label12_1_10
        '
        Me.Label12_1_10.AutoSize = true
        Me.Label12_1_10.Location = New System.Drawing.Point(14, 206)
        Me.Label12_1_10.Name = "Label12_1_10"
        Me.Label12_1_10.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_10.TabIndex = 17
        Me.Label12_1_10.Text = "Label12"
        '
        'Label12_1_9
        '
        Me.Label12_1_9.AutoSize = true
        Me.Label12_1_9.Location = New System.Drawing.Point(14, 193)
        Me.Label12_1_9.Name = "Label12_1_9"
        Me.Label12_1_9.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_9.TabIndex = 16
        Me.Label12_1_9.Text = "Label12"
        '
        'Label12_1_8
        '
        Me.Label12_1_8.AutoSize = true
        Me.Label12_1_8.Location = New System.Drawing.Point(14, 180)
        Me.Label12_1_8.Name = "Label12_1_8"
        Me.Label12_1_8.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_8.TabIndex = 15
        Me.Label12_1_8.Text = "Label12"
        '
        'Label12_1_7
        '
        Me.Label12_1_7.AutoSize = true
        Me.Label12_1_7.Location = New System.Drawing.Point(14, 167)
        Me.Label12_1_7.Name = "Label12_1_7"
        Me.Label12_1_7.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_7.TabIndex = 14
        Me.Label12_1_7.Text = "Label12"
        '
        'Label12_1_6
        '
        Me.Label12_1_6.AutoSize = true
        Me.Label12_1_6.Location = New System.Drawing.Point(14, 154)
        Me.Label12_1_6.Name = "Label12_1_6"
        Me.Label12_1_6.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_6.TabIndex = 13
        Me.Label12_1_6.Text = "Label12"
        '
        'Label12_1_5
        '
        Me.Label12_1_5.AutoSize = true
        Me.Label12_1_5.Location = New System.Drawing.Point(14, 141)
        Me.Label12_1_5.Name = "Label12_1_5"
        Me.Label12_1_5.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_5.TabIndex = 12
        Me.Label12_1_5.Text = "Label12"
        '
        'Label12_1_4
        '
        Me.Label12_1_4.AutoSize = true
        Me.Label12_1_4.Location = New System.Drawing.Point(14, 128)
        Me.Label12_1_4.Name = "Label12_1_4"
        Me.Label12_1_4.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_4.TabIndex = 11
        Me.Label12_1_4.Text = "Label12"
        '
        'Label12_2_3
        '
        Me.Label12_2_3.AutoSize = true
        Me.Label12_2_3.Location = New System.Drawing.Point(96, 115)
        Me.Label12_2_3.Name = "Label12_2_3"
        Me.Label12_2_3.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_3.TabIndex = 10
        Me.Label12_2_3.Text = "Label12"
        '
        'Label12_1_3
        '
        Me.Label12_1_3.AutoSize = true
        Me.Label12_1_3.Location = New System.Drawing.Point(14, 115)
        Me.Label12_1_3.Name = "Label12_1_3"
        Me.Label12_1_3.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_3.TabIndex = 9
        Me.Label12_1_3.Text = "Label12"
        '
        'Label12_2_2
        '
        Me.Label12_2_2.AutoSize = true
        Me.Label12_2_2.Location = New System.Drawing.Point(96, 102)
        Me.Label12_2_2.Name = "Label12_2_2"
        Me.Label12_2_2.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_2.TabIndex = 8
        Me.Label12_2_2.Text = "Label12"
        '
        'Label12_1_2
        '
        Me.Label12_1_2.AutoSize = true
        Me.Label12_1_2.Location = New System.Drawing.Point(14, 102)
        Me.Label12_1_2.Name = "Label12_1_2"
        Me.Label12_1_2.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_2.TabIndex = 7
        Me.Label12_1_2.Text = "Label12"
        '
        'Label12_2_1
        '
        Me.Label12_2_1.AutoSize = true
        Me.Label12_2_1.Location = New System.Drawing.Point(96, 89)
        Me.Label12_2_1.Name = "Label12_2_1"
        Me.Label12_2_1.Size = New System.Drawing.Size(45, 13)
        Me.Label12_2_1.TabIndex = 6
        Me.Label12_2_1.Text = "Label12"
        '
        'Label12_1_1
        '
        Me.Label12_1_1.AutoSize = true
        Me.Label12_1_1.Location = New System.Drawing.Point(14, 89)
        Me.Label12_1_1.Name = "Label12_1_1"
        Me.Label12_1_1.Size = New System.Drawing.Size(45, 13)
        Me.Label12_1_1.TabIndex = 5
        Me.Label12_1_1.Text = "Label12"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Location = New System.Drawing.Point(96, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Abundance"
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(8, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Isotope mass"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(0, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Number of Isotopes: "
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 25)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Rutherfordium"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 25)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Rutherfordium (Rf)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label12.Location = New System.Drawing.Point(3, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 32)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Label12"
        Me.Label12.Visible = false
        '
        'PictureBox1
        '
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Location = New System.Drawing.Point(288, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(190, 133)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = false
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(271, 26)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.CopyToolStripMenuItem.Text = "Copy Graph Of &Atomic Isotope Peaks"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(583, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(59, 20)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "API"
        Me.Button3.UseVisualStyleBackColor = true
        Me.Button3.Visible = false
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = true
        Me.ListBox1.Location = New System.Drawing.Point(692, 10)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(147, 56)
        Me.ListBox1.TabIndex = 10
        Me.ListBox1.Visible = false
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(563, 130)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(333, 63)
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = false
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1253, 246)
        Me.ControlBox = false
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "Form6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Periodic Table of Elements"
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ContextMenuStrip1.ResumeLayout(false)
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5_1 As System.Windows.Forms.Label
    Friend WithEvents Label5_5 As System.Windows.Forms.Label
    Friend WithEvents Label5_4 As System.Windows.Forms.Label
    Friend WithEvents Label5_3 As System.Windows.Forms.Label
    Friend WithEvents Label5_2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_11 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_10 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_9 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_8 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_7 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_6 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_5 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_4 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_11 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_10 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_9 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_8 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_7 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_6 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_5 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_4 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_3 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_3 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_2 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_2 As System.Windows.Forms.Label
    Friend WithEvents Label12_2_1 As System.Windows.Forms.Label
    Friend WithEvents Label12_1_1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

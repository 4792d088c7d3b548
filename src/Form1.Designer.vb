Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblPin2 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConnections As System.Windows.Forms.MenuItem
    Friend WithEvents TimerSequence As System.Windows.Forms.Timer
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents status_bar As System.Windows.Forms.StatusBar
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDirection As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboStepping As System.Windows.Forms.ComboBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents TimerEvaluation As System.Windows.Forms.Timer
    Friend WithEvents lbltime As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.btn4 = New System.Windows.Forms.Button
        Me.lblPin2 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuConnections = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.TimerSequence = New System.Windows.Forms.Timer(Me.components)
        Me.btnReset = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboStepping = New System.Windows.Forms.ComboBox
        Me.txtSpeed = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboDirection = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnStart = New System.Windows.Forms.Button
        Me.status_bar = New System.Windows.Forms.StatusBar
        Me.btn5 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TimerEvaluation = New System.Windows.Forms.Timer(Me.components)
        Me.lbltime = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.ForestGreen
        Me.btn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Location = New System.Drawing.Point(200, 32)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(48, 40)
        Me.btn2.TabIndex = 51
        Me.btn2.TabStop = False
        Me.btn2.Text = "0"
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.ForestGreen
        Me.btn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.Location = New System.Drawing.Point(264, 80)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(48, 40)
        Me.btn3.TabIndex = 52
        Me.btn3.TabStop = False
        Me.btn3.Text = "0"
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.ForestGreen
        Me.btn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.Location = New System.Drawing.Point(200, 136)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(48, 40)
        Me.btn4.TabIndex = 53
        Me.btn4.TabStop = False
        Me.btn4.Text = "0"
        '
        'lblPin2
        '
        Me.lblPin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPin2.Location = New System.Drawing.Point(208, 16)
        Me.lblPin2.Name = "lblPin2"
        Me.lblPin2.Size = New System.Drawing.Size(40, 16)
        Me.lblPin2.TabIndex = 18
        Me.lblPin2.Text = "PIN 2"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(320, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "PIN 3"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(208, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "PIN 4"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "&Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConnections, Me.mnuAbout})
        Me.MenuItem2.Text = "&Help"
        '
        'mnuConnections
        '
        Me.mnuConnections.Index = 0
        Me.mnuConnections.Text = "&Schematic"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 1
        Me.mnuAbout.Text = "&About Stepper Motor Controller"
        '
        'TimerSequence
        '
        Me.TimerSequence.Interval = 20
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.FloralWhite
        Me.btnReset.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnReset.Location = New System.Drawing.Point(296, 56)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(72, 23)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "Reset"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cboStepping)
        Me.GroupBox2.Controls.Add(Me.txtSpeed)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cboDirection)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.btnStart)
        Me.GroupBox2.Controls.Add(Me.btnReset)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(32, 216)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(384, 88)
        Me.GroupBox2.TabIndex = 81
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Controls:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(192, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Stepping:"
        '
        'cboStepping
        '
        Me.cboStepping.Items.AddRange(New Object() {"Single Stepping", "High Torque Stepping", "Half Stepping"})
        Me.cboStepping.Location = New System.Drawing.Point(248, 24)
        Me.cboStepping.Name = "cboStepping"
        Me.cboStepping.Size = New System.Drawing.Size(120, 21)
        Me.cboStepping.TabIndex = 63
        Me.cboStepping.Text = "Single Stepping"
        '
        'txtSpeed
        '
        Me.txtSpeed.Location = New System.Drawing.Point(88, 24)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(88, 20)
        Me.txtSpeed.TabIndex = 62
        Me.txtSpeed.Text = "100"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Direction:"
        '
        'cboDirection
        '
        Me.cboDirection.Items.AddRange(New Object() {"Forward", "Backward"})
        Me.cboDirection.Location = New System.Drawing.Point(88, 56)
        Me.cboDirection.Name = "cboDirection"
        Me.cboDirection.Size = New System.Drawing.Size(88, 21)
        Me.cboDirection.TabIndex = 60
        Me.cboDirection.Text = "Forward"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 79
        Me.Label11.Text = "Speed (ms) :"
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.FloralWhite
        Me.btnStart.Location = New System.Drawing.Point(224, 56)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(72, 23)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Text = "Start"
        '
        'status_bar
        '
        Me.status_bar.Location = New System.Drawing.Point(0, 315)
        Me.status_bar.Name = "status_bar"
        Me.status_bar.Size = New System.Drawing.Size(448, 22)
        Me.status_bar.TabIndex = 52
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.ForestGreen
        Me.btn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5.Location = New System.Drawing.Point(136, 80)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(48, 40)
        Me.btn5.TabIndex = 50
        Me.btn5.TabStop = False
        Me.btn5.Text = "0"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "PIN 5"
        '
        'lbltime
        '
        Me.lbltime.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbltime.Location = New System.Drawing.Point(448, 8)
        Me.lbltime.Name = "lbltime"
        Me.lbltime.Size = New System.Drawing.Size(24, 23)
        Me.lbltime.TabIndex = 83
        '
        'Form1
        '
        Me.AcceptButton = Me.btnStart
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnReset
        Me.ClientSize = New System.Drawing.Size(448, 337)
        Me.Controls.Add(Me.lbltime)
        Me.Controls.Add(Me.status_bar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPin2)
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "Stepper Motor Controller  -  www.motorsteps.example"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

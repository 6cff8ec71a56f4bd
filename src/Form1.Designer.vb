<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Форма заменяет метод Dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SerialPort1 = New SerialPort(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New ToolStripComboBox()
        Me.DeviceADCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADC10BitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADC8bitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransparentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisibleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisibleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisibleToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisibleToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetMinmaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LevelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Voltmetr2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Voltmeter2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Voltmeter3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Voltmeter4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(92, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(90, 75)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "0v"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(206, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "0v"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(206, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 25)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "0v"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SerialPort1
        '
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.ReadBufferSize = 4
        Me.SerialPort1.ReadTimeout = 15
        Me.SerialPort1.ReceivedBytesThreshold = 3
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortToolStripMenuItem, Me.DeviceADCToolStripMenuItem, Me.TransparentToolStripMenuItem, Me.AlwaysOnTopToolStripMenuItem, Me.ResetMinmaxToolStripMenuItem, Me.OperationsToolStripMenuItem, Me.LevelsToolStripMenuItem, Me.ListToolStripMenuItem, Me.NameToolStripMenuItem, Me.Voltmetr2ToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(154, 246)
        '
        'PortToolStripMenuItem
        '
        Me.PortToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1})
        Me.PortToolStripMenuItem.Name = "PortToolStripMenuItem"
        Me.PortToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.PortToolStripMenuItem.Text = "Available ports"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(121, 23)
        '
        'DeviceADCToolStripMenuItem
        '
        Me.DeviceADCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ADC10BitToolStripMenuItem, Me.ADC8bitToolStripMenuItem})
        Me.DeviceADCToolStripMenuItem.Name = "DeviceADCToolStripMenuItem"
        Me.DeviceADCToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.DeviceADCToolStripMenuItem.Text = "Device ADC"
        '
        'ADC10BitToolStripMenuItem
        '
        Me.ADC10BitToolStripMenuItem.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ADC10BitToolStripMenuItem.Checked = True
        Me.ADC10BitToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ADC10BitToolStripMenuItem.Name = "ADC10BitToolStripMenuItem"
        Me.ADC10BitToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.ADC10BitToolStripMenuItem.Text = "ADC - 10 bit"
        '
        'ADC8bitToolStripMenuItem
        '
        Me.ADC8bitToolStripMenuItem.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ADC8bitToolStripMenuItem.Name = "ADC8bitToolStripMenuItem"
        Me.ADC8bitToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.ADC8bitToolStripMenuItem.Text = "ADC - 8 bit"
        '
        'TransparentToolStripMenuItem
        '
        Me.TransparentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisibleToolStripMenuItem, Me.VisibleToolStripMenuItem1, Me.VisibleToolStripMenuItem2, Me.VisibleToolStripMenuItem4})
        Me.TransparentToolStripMenuItem.Name = "TransparentToolStripMenuItem"
        Me.TransparentToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.TransparentToolStripMenuItem.Text = "Transparency"
        '
        'VisibleToolStripMenuItem
        '
        Me.VisibleToolStripMenuItem.BackColor = System.Drawing.Color.PapayaWhip
        Me.VisibleToolStripMenuItem.Checked = True
        Me.VisibleToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VisibleToolStripMenuItem.Name = "VisibleToolStripMenuItem"
        Me.VisibleToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.VisibleToolStripMenuItem.Text = "100% visible"
        '
        'VisibleToolStripMenuItem1
        '
        Me.VisibleToolStripMenuItem1.BackColor = System.Drawing.Color.PapayaWhip
        Me.VisibleToolStripMenuItem1.Name = "VisibleToolStripMenuItem1"
        Me.VisibleToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.VisibleToolStripMenuItem1.Text = "80% visible"
        '
        'VisibleToolStripMenuItem2
        '
        Me.VisibleToolStripMenuItem2.BackColor = System.Drawing.Color.PapayaWhip
        Me.VisibleToolStripMenuItem2.Name = "VisibleToolStripMenuItem2"
        Me.VisibleToolStripMenuItem2.Size = New System.Drawing.Size(138, 22)
        Me.VisibleToolStripMenuItem2.Text = "60% visible"
        '
        'VisibleToolStripMenuItem4
        '
        Me.VisibleToolStripMenuItem4.BackColor = System.Drawing.Color.PapayaWhip
        Me.VisibleToolStripMenuItem4.Name = "VisibleToolStripMenuItem4"
        Me.VisibleToolStripMenuItem4.Size = New System.Drawing.Size(138, 22)
        Me.VisibleToolStripMenuItem4.Text = "40% visible"
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrentToolStripMenuItem, Me.AllToolStripMenuItem})
        Me.AlwaysOnTopToolStripMenuItem.Name = "AlwaysOnTopToolStripMenuItem"
        Me.AlwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AlwaysOnTopToolStripMenuItem.Text = "Always on top"
        '
        'CurrentToolStripMenuItem
        '
        Me.CurrentToolStripMenuItem.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CurrentToolStripMenuItem.Name = "CurrentToolStripMenuItem"
        Me.CurrentToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.CurrentToolStripMenuItem.Text = "Current"
        '
        'AllToolStripMenuItem
        '
        Me.AllToolStripMenuItem.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.AllToolStripMenuItem.Name = "AllToolStripMenuItem"
        Me.AllToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.AllToolStripMenuItem.Text = "All windows"
        '
        'ResetMinmaxToolStripMenuItem
        '
        Me.ResetMinmaxToolStripMenuItem.Name = "ResetMinmaxToolStripMenuItem"
        Me.ResetMinmaxToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ResetMinmaxToolStripMenuItem.Text = "Reset min/max"
        '
        'OperationsToolStripMenuItem
        '
        Me.OperationsToolStripMenuItem.Name = "OperationsToolStripMenuItem"
        Me.OperationsToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.OperationsToolStripMenuItem.Text = "Operations"
        '
        'LevelsToolStripMenuItem
        '
        Me.LevelsToolStripMenuItem.Name = "LevelsToolStripMenuItem"
        Me.LevelsToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.LevelsToolStripMenuItem.Text = "Levels"
        '
        'ListToolStripMenuItem
        '
        Me.ListToolStripMenuItem.Name = "ListToolStripMenuItem"
        Me.ListToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ListToolStripMenuItem.Text = "Show List"
        '
        'NameToolStripMenuItem
        '
        Me.NameToolStripMenuItem.Name = "NameToolStripMenuItem"
        Me.NameToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.NameToolStripMenuItem.Text = "Name"
        '
        'Voltmetr2ToolStripMenuItem
        '
        Me.Voltmetr2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Voltmeter2ToolStripMenuItem, Me.Voltmeter3ToolStripMenuItem, Me.Voltmeter4ToolStripMenuItem})
        Me.Voltmetr2ToolStripMenuItem.Name = "Voltmetr2ToolStripMenuItem"
        Me.Voltmetr2ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.Voltmetr2ToolStripMenuItem.Text = "Open Volt . . ."
        '
        'Voltmeter2ToolStripMenuItem
        '
        Me.Voltmeter2ToolStripMenuItem.BackColor = System.Drawing.Color.Khaki
        Me.Voltmeter2ToolStripMenuItem.Name = "Voltmeter2ToolStripMenuItem"
        Me.Voltmeter2ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.Voltmeter2ToolStripMenuItem.Text = "Voltmeter 2"
        '
        'Voltmeter3ToolStripMenuItem
        '
        Me.Voltmeter3ToolStripMenuItem.BackColor = System.Drawing.Color.Khaki
        Me.Voltmeter3ToolStripMenuItem.Name = "Voltmeter3ToolStripMenuItem"
        Me.Voltmeter3ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.Voltmeter3ToolStripMenuItem.Text = "Voltmeter 3"
        '
        'Voltmeter4ToolStripMenuItem
        '
        Me.Voltmeter4ToolStripMenuItem.BackColor = System.Drawing.Color.Khaki
        Me.Voltmeter4ToolStripMenuItem.Name = "Voltmeter4ToolStripMenuItem"
        Me.Voltmeter4ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.Voltmeter4ToolStripMenuItem.Text = "Voltmeter 4"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AboutToolStripMenuItem.Text = "About . . ."
        '
        'Timer1
        '
        Me.Timer1.Interval = 600
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(208, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "max"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(208, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "min"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.LimeGreen
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(258, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "10 bit"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(252, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "max - min"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(272, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 25)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "0v"
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightGray
        Me.TextBox1.Location = New System.Drawing.Point(-1, 77)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(308, 20)
        Me.TextBox1.TabIndex = 9
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(306, 78)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(322, 130)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(322, 112)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Voltmetr"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As SerialPort
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As ToolStripComboBox
    Friend WithEvents ResetMinmaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeviceADCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ADC8bitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ADC10BitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TransparentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisibleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisibleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisibleToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisibleToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlwaysOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Voltmetr2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents NameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Voltmeter2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Voltmeter3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Voltmeter4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LevelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class

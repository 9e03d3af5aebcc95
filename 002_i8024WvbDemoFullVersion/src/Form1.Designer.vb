<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Private tabControl1 As System.Windows.Forms.TabControl
    Private tabPage1 As System.Windows.Forms.TabPage
    Private tabPage2 As System.Windows.Forms.TabPage
    Private tabPage3 As System.Windows.Forms.TabPage
    Private label1 As System.Windows.Forms.Label
    Private WithEvents trackBar1 As System.Windows.Forms.TrackBar
    Private WithEvents cbbSlot As System.Windows.Forms.ComboBox
    Private label4 As System.Windows.Forms.Label
    Private WithEvents button1 As System.Windows.Forms.Button
    Private label5 As System.Windows.Forms.Label
    Private WithEvents cbbChannel As System.Windows.Forms.ComboBox
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents tbVoltFloat As System.Windows.Forms.TextBox
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents tbVoltHex As System.Windows.Forms.TextBox
    Private lbVolt As System.Windows.Forms.Label
    Private label6 As System.Windows.Forms.Label
    Private lbCurr As System.Windows.Forms.Label
    Private label8 As System.Windows.Forms.Label
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents tbCurrHex As System.Windows.Forms.TextBox
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents tbCurrFloat As System.Windows.Forms.TextBox
    Private label9 As System.Windows.Forms.Label
    Private WithEvents cbbChannel_curr As System.Windows.Forms.ComboBox
    Private WithEvents trackBar2 As System.Windows.Forms.TrackBar
    Private listView1 As System.Windows.Forms.ListView
    Private columnHeader1 As System.Windows.Forms.ColumnHeader
    Private columnHeader2 As System.Windows.Forms.ColumnHeader

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim listViewItem1 As New System.Windows.Forms.ListViewItem
        Dim listViewItem2 As New System.Windows.Forms.ListViewItem
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.tabPage1 = New System.Windows.Forms.TabPage
        Me.listView1 = New System.Windows.Forms.ListView
        Me.columnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.columnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.button1 = New System.Windows.Forms.Button
        Me.cbbSlot = New System.Windows.Forms.ComboBox
        Me.label4 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.tabPage2 = New System.Windows.Forms.TabPage
        Me.lbVolt = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.button3 = New System.Windows.Forms.Button
        Me.tbVoltHex = New System.Windows.Forms.TextBox
        Me.button2 = New System.Windows.Forms.Button
        Me.tbVoltFloat = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.cbbChannel = New System.Windows.Forms.ComboBox
        Me.trackBar1 = New System.Windows.Forms.TrackBar
        Me.tabPage3 = New System.Windows.Forms.TabPage
        Me.lbCurr = New System.Windows.Forms.Label
        Me.label8 = New System.Windows.Forms.Label
        Me.button4 = New System.Windows.Forms.Button
        Me.tbCurrHex = New System.Windows.Forms.TextBox
        Me.button5 = New System.Windows.Forms.Button
        Me.tbCurrFloat = New System.Windows.Forms.TextBox
        Me.label9 = New System.Windows.Forms.Label
        Me.cbbChannel_curr = New System.Windows.Forms.ComboBox
        Me.trackBar2 = New System.Windows.Forms.TrackBar
        Me.tabControl1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.tabPage2.SuspendLayout()
        Me.tabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Controls.Add(Me.tabPage3)
        Me.tabControl1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tabControl1.Location = New System.Drawing.Point(12, 12)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(349, 267)
        Me.tabControl1.TabIndex = 0
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.listView1)
        Me.tabPage1.Controls.Add(Me.button1)
        Me.tabPage1.Controls.Add(Me.cbbSlot)
        Me.tabPage1.Controls.Add(Me.label4)
        Me.tabPage1.Controls.Add(Me.label1)
        Me.tabPage1.Location = New System.Drawing.Point(4, 28)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Size = New System.Drawing.Size(341, 235)
        Me.tabPage1.Text = "Basics"
        '
        'listView1
        '
        Me.listView1.Columns.Add(Me.columnHeader1)
        Me.listView1.Columns.Add(Me.columnHeader2)
        Me.listView1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.listView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        listViewItem1.Text = "Library Version"
        listViewItem1.SubItems.Add("")
        listViewItem2.Text = "Library Building Date"
        listViewItem2.SubItems.Add("")
        Me.listView1.Items.Add(listViewItem1)
        Me.listView1.Items.Add(listViewItem2)
        Me.listView1.Location = New System.Drawing.Point(10, 54)
        Me.listView1.Name = "listView1"
        Me.listView1.Size = New System.Drawing.Size(314, 71)
        Me.listView1.TabIndex = 8
        Me.listView1.View = System.Windows.Forms.View.Details
        '
        'columnHeader1
        '
        Me.columnHeader1.Text = "ColumnHeader"
        Me.columnHeader1.Width = 157
        '
        'columnHeader2
        '
        Me.columnHeader2.Text = "ColumnHeader"
        Me.columnHeader2.Width = 157
        '
        'button1
        '
        Me.button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button1.Location = New System.Drawing.Point(10, 154)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(158, 26)
        Me.button1.TabIndex = 7
        Me.button1.Text = "Initialize I-8024W"
        '
        'cbbSlot
        '
        Me.cbbSlot.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbSlot.Items.Add("1")
        Me.cbbSlot.Items.Add("2")
        Me.cbbSlot.Items.Add("3")
        Me.cbbSlot.Items.Add("4")
        Me.cbbSlot.Items.Add("5")
        Me.cbbSlot.Items.Add("6")
        Me.cbbSlot.Items.Add("7")
        Me.cbbSlot.Location = New System.Drawing.Point(237, 154)
        Me.cbbSlot.Name = "cbbSlot"
        Me.cbbSlot.Size = New System.Drawing.Size(53, 26)
        Me.cbbSlot.TabIndex = 6
        '
        'label4
        '
        Me.label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label4.Location = New System.Drawing.Point(174, 157)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(57, 19)
        Me.label4.Text = "on slot "
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label1.Location = New System.Drawing.Point(6, 19)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(284, 19)
        Me.label1.Text = "I-8024W is an analog output module."
        '
        'tabPage2
        '
        Me.tabPage2.Controls.Add(Me.lbVolt)
        Me.tabPage2.Controls.Add(Me.label6)
        Me.tabPage2.Controls.Add(Me.button3)
        Me.tabPage2.Controls.Add(Me.tbVoltHex)
        Me.tabPage2.Controls.Add(Me.button2)
        Me.tabPage2.Controls.Add(Me.tbVoltFloat)
        Me.tabPage2.Controls.Add(Me.label5)
        Me.tabPage2.Controls.Add(Me.cbbChannel)
        Me.tabPage2.Controls.Add(Me.trackBar1)
        Me.tabPage2.Location = New System.Drawing.Point(4, 28)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Size = New System.Drawing.Size(341, 235)
        Me.tabPage2.Text = "Voltage"
        '
        'lbVolt
        '
        Me.lbVolt.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbVolt.Location = New System.Drawing.Point(143, 15)
        Me.lbVolt.Name = "lbVolt"
        Me.lbVolt.Size = New System.Drawing.Size(12, 19)
        Me.lbVolt.Text = "."
        '
        'label6
        '
        Me.label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label6.Location = New System.Drawing.Point(6, 15)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(140, 19)
        Me.label6.Text = "I-8024W is on slot  "
        '
        'button3
        '
        Me.button3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button3.Location = New System.Drawing.Point(176, 194)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(159, 26)
        Me.button3.TabIndex = 6
        Me.button3.Text = "Voltage Out (Hex)"
        '
        'tbVoltHex
        '
        Me.tbVoltHex.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbVoltHex.Location = New System.Drawing.Point(9, 195)
        Me.tbVoltHex.Name = "tbVoltHex"
        Me.tbVoltHex.Size = New System.Drawing.Size(161, 26)
        Me.tbVoltHex.TabIndex = 5
        Me.tbVoltHex.Text = "0000"
        '
        'button2
        '
        Me.button2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button2.Location = New System.Drawing.Point(176, 150)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(159, 26)
        Me.button2.TabIndex = 4
        Me.button2.Text = "Voltage Out"
        '
        'tbVoltFloat
        '
        Me.tbVoltFloat.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbVoltFloat.Location = New System.Drawing.Point(9, 150)
        Me.tbVoltFloat.Name = "tbVoltFloat"
        Me.tbVoltFloat.Size = New System.Drawing.Size(161, 26)
        Me.tbVoltFloat.TabIndex = 3
        Me.tbVoltFloat.Text = "0"
        '
        'label5
        '
        Me.label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label5.Location = New System.Drawing.Point(6, 47)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(65, 19)
        Me.label5.Text = "Channel"
        '
        'cbbChannel
        '
        Me.cbbChannel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbChannel.Items.Add("0")
        Me.cbbChannel.Items.Add("1")
        Me.cbbChannel.Items.Add("2")
        Me.cbbChannel.Items.Add("3")
        Me.cbbChannel.Location = New System.Drawing.Point(77, 44)
        Me.cbbChannel.Name = "cbbChannel"
        Me.cbbChannel.Size = New System.Drawing.Size(70, 26)
        Me.cbbChannel.TabIndex = 1
        '
        'trackBar1
        '
        Me.trackBar1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.trackBar1.Location = New System.Drawing.Point(9, 77)
        Me.trackBar1.Maximum = 32767
        Me.trackBar1.Minimum = -32768
        Me.trackBar1.Name = "trackBar1"
        Me.trackBar1.Size = New System.Drawing.Size(326, 56)
        Me.trackBar1.TabIndex = 0
        Me.trackBar1.TickFrequency = 6000
        Me.trackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'tabPage3
        '
        Me.tabPage3.Controls.Add(Me.lbCurr)
        Me.tabPage3.Controls.Add(Me.label8)
        Me.tabPage3.Controls.Add(Me.button4)
        Me.tabPage3.Controls.Add(Me.tbCurrHex)
        Me.tabPage3.Controls.Add(Me.button5)
        Me.tabPage3.Controls.Add(Me.tbCurrFloat)
        Me.tabPage3.Controls.Add(Me.label9)
        Me.tabPage3.Controls.Add(Me.cbbChannel_curr)
        Me.tabPage3.Controls.Add(Me.trackBar2)
        Me.tabPage3.Location = New System.Drawing.Point(4, 28)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Size = New System.Drawing.Size(341, 235)
        Me.tabPage3.Text = "Current"
        '
        'lbCurr
        '
        Me.lbCurr.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lbCurr.Location = New System.Drawing.Point(143, 15)
        Me.lbCurr.Name = "lbCurr"
        Me.lbCurr.Size = New System.Drawing.Size(12, 19)
        Me.lbCurr.Text = "."
        '
        'label8
        '
        Me.label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label8.Location = New System.Drawing.Point(6, 15)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(140, 19)
        Me.label8.Text = "I-8024W is on slot  "
        '
        'button4
        '
        Me.button4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button4.Location = New System.Drawing.Point(176, 194)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(159, 26)
        Me.button4.TabIndex = 15
        Me.button4.Text = "Current Out (Hex)"
        '
        'tbCurrHex
        '
        Me.tbCurrHex.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbCurrHex.Location = New System.Drawing.Point(9, 195)
        Me.tbCurrHex.Name = "tbCurrHex"
        Me.tbCurrHex.Size = New System.Drawing.Size(161, 26)
        Me.tbCurrHex.TabIndex = 14
        Me.tbCurrHex.Text = "0000"
        '
        'button5
        '
        Me.button5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.button5.Location = New System.Drawing.Point(176, 150)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(159, 26)
        Me.button5.TabIndex = 13
        Me.button5.Text = "Current Out"
        '
        'tbCurrFloat
        '
        Me.tbCurrFloat.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.tbCurrFloat.Location = New System.Drawing.Point(9, 150)
        Me.tbCurrFloat.Name = "tbCurrFloat"
        Me.tbCurrFloat.Size = New System.Drawing.Size(161, 26)
        Me.tbCurrFloat.TabIndex = 12
        Me.tbCurrFloat.Text = "0"
        '
        'label9
        '
        Me.label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label9.Location = New System.Drawing.Point(6, 47)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(65, 19)
        Me.label9.Text = "Channel"
        '
        'cbbChannel_curr
        '
        Me.cbbChannel_curr.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.cbbChannel_curr.Items.Add("0")
        Me.cbbChannel_curr.Items.Add("1")
        Me.cbbChannel_curr.Items.Add("2")
        Me.cbbChannel_curr.Items.Add("3")
        Me.cbbChannel_curr.Location = New System.Drawing.Point(77, 44)
        Me.cbbChannel_curr.Name = "cbbChannel_curr"
        Me.cbbChannel_curr.Size = New System.Drawing.Size(70, 26)
        Me.cbbChannel_curr.TabIndex = 10
        '
        'trackBar2
        '
        Me.trackBar2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.trackBar2.Location = New System.Drawing.Point(9, 77)
        Me.trackBar2.Maximum = 32767
        Me.trackBar2.Name = "trackBar2"
        Me.trackBar2.Size = New System.Drawing.Size(326, 56)
        Me.trackBar2.TabIndex = 9
        Me.trackBar2.TickFrequency = 3000
        Me.trackBar2.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(373, 291)
        Me.Controls.Add(Me.tabControl1)
        Me.Name = "Form1"
        Me.Text = "I-8024W VB.NET Demo Full Version"
        Me.tabControl1.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

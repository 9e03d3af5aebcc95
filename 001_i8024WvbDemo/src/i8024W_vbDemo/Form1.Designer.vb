Namespace i8024W_vbDemo
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing
    Private label1 As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private cbbChannel As System.Windows.Forms.ComboBox
    Private textBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cbbSlot As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.cbbSlot = New System.Windows.Forms.ComboBox()
        Me.cbbChannel = New System.Windows.Forms.ComboBox()
        Me.textBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label1.Location = New System.Drawing.Point(16, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(45, 20)
        Me.label1.Text = "Slot"
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label2.Location = New System.Drawing.Point(154, 16)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(74, 20)
        Me.label2.Text = "Channel"
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label3.Location = New System.Drawing.Point(16, 50)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(386, 20)
        Me.label3.Text = "Please input value as voltage output (-10V ~ +10V)"
        '
        'cbbSlot
        '
        Me.cbbSlot.Items.Add("1")
        Me.cbbSlot.Items.Add("2")
        Me.cbbSlot.Items.Add("3")
        Me.cbbSlot.Items.Add("4")
        Me.cbbSlot.Items.Add("5")
        Me.cbbSlot.Items.Add("6")
        Me.cbbSlot.Items.Add("7")
        Me.cbbSlot.Location = New System.Drawing.Point(67, 13)
        Me.cbbSlot.Name = "cbbSlot"
        Me.cbbSlot.Size = New System.Drawing.Size(70, 23)
        Me.cbbSlot.TabIndex = 3
        '
        'cbbChannel
        '
        Me.cbbChannel.Items.Add("0")
        Me.cbbChannel.Items.Add("1")
        Me.cbbChannel.Items.Add("2")
        Me.cbbChannel.Items.Add("3")
        Me.cbbChannel.Location = New System.Drawing.Point(234, 13)
        Me.cbbChannel.Name = "cbbChannel"
        Me.cbbChannel.Size = New System.Drawing.Size(70, 23)
        Me.cbbChannel.TabIndex = 4
        '
        'textBox1
        '
        Me.textBox1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.textBox1.Location = New System.Drawing.Point(16, 94)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(175, 26)
        Me.textBox1.TabIndex = 5
        Me.textBox1.Text = "5.0"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(197, 85)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(187, 41)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Voltage Out"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(413, 146)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.textBox1)
        Me.Controls.Add(Me.cbbChannel)
        Me.Controls.Add(Me.cbbSlot)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Name = "Form1"
        Me.Text = "I-8024W VB.NET Demo"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

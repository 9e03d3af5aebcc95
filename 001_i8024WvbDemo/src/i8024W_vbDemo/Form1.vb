' A Windows Forms demo that writes the voltage typed in a text box to the selected slot and
' channel. The slot combo's index plus one is the slot number, and the channel combo's index is
' used as is. The module is initialized at load and again on every slot change.
Option Explicit On 

Imports i8024W_vbDemo.XPAC_IO

Namespace i8024W_vbDemo
Public Class Form1

    Public Shared Sub Main()
        Application.Run(My.Forms.Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 in both combos gives slot 1 and channel 0, which matches the Initial(1) call
        ' below.
        cbbSlot.SelectedIndex = 0
        cbbChannel.SelectedIndex = 0
        i8024W.Initial(1)
    End Sub


    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim slot As Integer
        Dim channel As Integer
        Dim fValue As Single
        ' Slots count from 1 and channels from 0, so index 2 in each combo sends slot 3, channel
        ' 2.
        slot = cbbSlot.SelectedIndex + 1
        channel = cbbChannel.SelectedIndex
        ' Empty or non-numeric text is not a value, so nothing is sent.
        If Not Single.TryParse(textBox1.Text, fValue) Then Return
        ' Writes the parsed value back so the box shows exactly what is sent, e.g. "1.50" becomes
        ' "1.5".
        textBox1.Text = fValue.ToString()

        i8024W.VoltageOut(slot, channel, fValue)
    End Sub

    Private Sub cbbSlot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbSlot.SelectedIndexChanged
        i8024W.Initial(cbbSlot.SelectedIndex + 1)
    End Sub
End Class
End Namespace

' Drives the demo's Form1 against the driver stand-in in stubs/, which keeps its state for the
' whole run: each test writes a slot and channel of its own.
Public Class Form1Tests

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        ' Controls.Find with True searches nested containers such as tab pages, and the first
        ' match is taken; a missing name fails on the index and a wrong control type fails in
        ' CType.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function ShowForm() As Form1
        Dim form As New Form1()
        ' Showing the form raises its Load event, so whatever the form sets up at start is in
        ' place before a test reads it.
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub StartChoosesSlot1Channel0()
        Using form As Form1 = ShowForm()
            Assert.Equal(0, Find(Of ComboBox)(form, "cbbSlot").SelectedIndex)
            Assert.Equal(0, Find(Of ComboBox)(form, "cbbChannel").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub ChosenSlotAndChannelGetTheVoltage()
        Using form As Form1 = ShowForm()
            ' The slot box's index is one below the slot number, so index 3 is read back as slot 4
            ' below, while the channel index is used as the channel itself.
            Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = 3
            Find(Of ComboBox)(form, "cbbChannel").SelectedIndex = 2
            Dim box As TextBox = Find(Of TextBox)(form, "textBox1")
            box.Text = "-02.50"
            Find(Of Button)(form, "Button1").PerformClick()
            ' The box is rewritten from the parsed value, so leading zeros and the trailing zero
            ' are dropped.
            Assert.Equal("-2.5", box.Text)
            Assert.Equal(-2.5F, i8024W.ReadVoltage(4, 2), 3)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyTextSendsNothing()
        Using form As Form1 = ShowForm()
            Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = 5
            ' This first click uses the box's starting text on slot 6, channel 0, and the
            ' assertion expects 5.0 there even after the second click with an empty box.
            Find(Of Button)(form, "Button1").PerformClick()
            Find(Of TextBox)(form, "textBox1").Text = ""
            Find(Of Button)(form, "Button1").PerformClick()
            Assert.Equal(5.0F, i8024W.ReadVoltage(6, 0), 3)
        End Using
    End Sub
End Class

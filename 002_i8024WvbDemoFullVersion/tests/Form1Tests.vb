' Drives the full demo's Form1 against the driver stand-in in stubs/, which keeps its state for
' the whole run: each test writes a slot and channel of its own.
Public Class Form1Tests

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function ShowForm() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ' Types into a box and leaves it: the form hears the box's LostFocus event.
    Private Shared Sub Enter(ByVal form As Form, ByVal box As String, ByVal text As String)
        Dim tb As TextBox = Find(Of TextBox)(form, box)
        tb.Text = text
        ' OnLostFocus is protected on Control, so reflection raises LostFocus directly; the form's
        ' handlers run at once without real focus moving.
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tb, {EventArgs.Empty})
    End Sub

    ' Chooses the slot and channel on the Basics and Voltage tabs, and presses Initialize.
    Private Shared Sub Initialize(ByVal form As Form, ByVal slot As Integer, ByVal channel As Integer)
        ' Initialize must run on the slot before Out on any tab, or the form warns and sends
        ' nothing.
        Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = slot - 1
        Find(Of Button)(form, "button1").PerformClick()
        Find(Of ComboBox)(form, "cbbChannel").SelectedIndex = channel
    End Sub

    ' Presses a button on a tab; a message box that it shows is closed, and its caption returned.
    Private Shared Function Click(ByVal form As Form, ByVal tab As Integer, ByVal button As String) As List(Of String)
        Dim captions As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, so it still fires while PerformClick below
        ' is blocked in a modal dialog's message loop; every 100 ms it closes each open form other
        ' than the test form and records its caption, so the list may be empty or hold several.
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        ' ToList takes a snapshot because closing a form removes
                                        ' it from OpenForms, which would break a loop over the
                                        ' live collection.
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                            captions.Add(box.Text)
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            ' The tab is selected first because a button on a hidden tab page cannot be selected,
            ' and PerformClick does nothing for such a button.
            Find(Of TabControl)(form, "tabControl1").SelectedIndex = tab
            Find(Of Button)(form, button).PerformClick()
        End Using
        Return captions
    End Function

    <Fact>
    Public Sub StartListsLibraryVersionAndDate()
        Using form As Form1 = ShowForm()
            Dim items As ListView.ListViewItemCollection = Find(Of ListView)(form, "listView1").Items
            Assert.Equal(i8024W.GetLibraryVersion(), items(0).SubItems(1).Text)
            ' The version is expected as upper-case hex digits only.
            Assert.Matches("^[0-9A-F]+$", items(0).SubItems(1).Text)
            Assert.Equal(i8024W.GetLibraryDate(), items(1).SubItems(1).Text)
            ' The date is expected as a three-letter month, a two-character day that may begin
            ' with a space, and a four-digit year.
            Assert.Matches("^[A-Z][a-z]{2} [ 0-9]\d \d{4}", items(1).SubItems(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub InitializeShowsSlotOnVoltageAndCurrentTabs()
        Using form As Form1 = ShowForm()
            Initialize(form, 3, 0)
            Assert.Equal("3", Find(Of Label)(form, "lbVolt").Text)
            Assert.Equal("3", Find(Of Label)(form, "lbCurr").Text)
            Enter(form, "tbVoltFloat", "1.5")
            Click(form, 1, "button2")
            Assert.Equal(1.5F, i8024W.ReadVoltage(3, 0), 3)
        End Using
    End Sub

    <Fact>
    Public Sub VoltageSliderAndBoxesStayInStep()
        Using form As Form1 = ShowForm()
            Dim slider As TrackBar = Find(Of TrackBar)(form, "trackBar1")
            ' The hex box shows the slider value as four-digit 16-bit two's complement: 16383 is
            ' 3FFF, -16384 is C000, and -1 is FFFF.
            slider.Value = 16383
            Assert.Equal("4.9999", Find(Of TextBox)(form, "tbVoltFloat").Text)
            Assert.Equal("3FFF", Find(Of TextBox)(form, "tbVoltHex").Text)
            Enter(form, "tbVoltFloat", "-5")
            Assert.Equal(-16384, slider.Value)
            Assert.Equal("C000", Find(Of TextBox)(form, "tbVoltHex").Text)
            Enter(form, "tbVoltHex", "FFFF")
            Assert.Equal(-1, slider.Value)
            Assert.Equal("-0.0002", Find(Of TextBox)(form, "tbVoltFloat").Text)
            ' An empty entry is rejected: the box gets back its last text, and the slider does not
            ' move.
            Enter(form, "tbVoltFloat", "")
            Assert.Equal("-0.0002", Find(Of TextBox)(form, "tbVoltFloat").Text)
            Enter(form, "tbVoltHex", "")
            Assert.Equal(-1, slider.Value)
            Assert.Equal("FFFF", Find(Of TextBox)(form, "tbVoltHex").Text)
        End Using
    End Sub

    <Fact>
    Public Sub VoltageBoxesClampAtBothEnds()
        Using form As Form1 = ShowForm()
            Dim slider As TrackBar = Find(Of TrackBar)(form, "trackBar1")
            ' Entries beyond the range clamp to the slider's ends, 32767 (7FFF) and -32768 (8000).
            Enter(form, "tbVoltFloat", "12")
            Assert.Equal("10.0000", Find(Of TextBox)(form, "tbVoltFloat").Text)
            Assert.Equal("7FFF", Find(Of TextBox)(form, "tbVoltHex").Text)
            Enter(form, "tbVoltFloat", "-12")
            Assert.Equal(-32768, slider.Value)
            Assert.Equal("8000", Find(Of TextBox)(form, "tbVoltHex").Text)
            ' Five hex digits exceed 16 bits, so the value clamps to the top rather than wrapping.
            Enter(form, "tbVoltHex", "10000")
            Assert.Equal(32767, slider.Value)
            Assert.Equal("10.0000", Find(Of TextBox)(form, "tbVoltFloat").Text)
        End Using
    End Sub

    <Fact>
    Public Sub VoltageOutSendsValueAndCode()
        Using form As Form1 = ShowForm()
            Initialize(form, 4, 1)
            Enter(form, "tbVoltFloat", "-7.5")
            Click(form, 1, "button2")
            Assert.Equal(-7.5F, i8024W.ReadVoltage(4, 1), 3)
            Enter(form, "tbVoltHex", "9000")
            Click(form, 1, "button3")
            ' &H9000 - 65536 = -28672 is the signed reading of the 16-bit code 9000.
            Assert.Equal(&H9000 - 65536, i8024W.ReadVoltageHex(4, 1))
        End Using
    End Sub

    <Fact>
    Public Sub OutBeforeInitializeWarnsAndSendsNothing()
        Using form As Form1 = ShowForm()
            Find(Of ComboBox)(form, "cbbSlot").SelectedIndex = 6
            Enter(form, "tbVoltFloat", "5")
            ' Slot index 6 is slot 7, which no test initializes; both the voltage and current Out
            ' buttons show the same warning caption.
            Dim warning As String = "Error! I-8024W on slot 7 is not initialized!"
            Assert.Equal({warning}, Click(form, 1, "button2"))
            Enter(form, "tbCurrHex", "1000")
            Assert.Equal({warning}, Click(form, 2, "button4"))
            ' Slot 7 reading back zero for both voltage and current shows that neither click wrote
            ' to it.
            Assert.Equal(0, i8024W.ReadVoltageHex(7, 0))
            Assert.Equal(0, i8024W.ReadCurrentHex(7, 0))
        End Using
    End Sub

    <Fact>
    Public Sub CurrentSliderAndBoxesStayInStep()
        Using form As Form1 = ShowForm()
            Dim slider As TrackBar = Find(Of TrackBar)(form, "trackBar2")
            ' The current hex box shows the slider value directly: 16384 is 4000, 8192 is 2000,
            ' and 32767 is 7FFF.
            slider.Value = 16384
            Assert.Equal("10.0003", Find(Of TextBox)(form, "tbCurrFloat").Text)
            Assert.Equal("4000", Find(Of TextBox)(form, "tbCurrHex").Text)
            Enter(form, "tbCurrFloat", "5")
            Assert.Equal(8192, slider.Value)
            Assert.Equal("2000", Find(Of TextBox)(form, "tbCurrHex").Text)
            Enter(form, "tbCurrHex", "7FFF")
            Assert.Equal(32767, slider.Value)
            Assert.Equal("20.0000", Find(Of TextBox)(form, "tbCurrFloat").Text)
            Enter(form, "tbCurrFloat", "")
            Assert.Equal("20.0000", Find(Of TextBox)(form, "tbCurrFloat").Text)
            Enter(form, "tbCurrHex", "")
            Assert.Equal(32767, slider.Value)
            Assert.Equal("7FFF", Find(Of TextBox)(form, "tbCurrHex").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CurrentBoxesClampAtBothEnds()
        Using form As Form1 = ShowForm()
            Dim slider As TrackBar = Find(Of TrackBar)(form, "trackBar2")
            Enter(form, "tbCurrFloat", "25")
            Assert.Equal(32767, slider.Value)
            Assert.Equal("20.0000", Find(Of TextBox)(form, "tbCurrFloat").Text)
            ' The current range is 0 to 32767, so a negative entry clamps to 0.
            Enter(form, "tbCurrFloat", "-1")
            Assert.Equal(0, slider.Value)
            Assert.Equal("0000", Find(Of TextBox)(form, "tbCurrHex").Text)
            ' Unlike the voltage hex box, 8000 is not read as negative here; it is read as 32768
            ' and clamps down to 32767.
            Enter(form, "tbCurrHex", "8000")
            Assert.Equal(32767, slider.Value)
            Assert.Equal("7FFF", Find(Of TextBox)(form, "tbCurrHex").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CurrentOutSendsValueAndCode()
        Using form As Form1 = ShowForm()
            Initialize(form, 5, 2)
            Enter(form, "tbCurrFloat", "12.5")
            Click(form, 2, "button5")
            Assert.Equal(12.5F, i8024W.ReadCurrent(5, 2), 3)
            Enter(form, "tbCurrHex", "1234")
            Click(form, 2, "button4")
            Assert.Equal(&H1234, i8024W.ReadCurrentHex(5, 2))
        End Using
    End Sub

    <Fact>
    Public Sub ChannelIsSharedBetweenTabs()
        Using form As Form1 = ShowForm()
            Initialize(form, 6, 0)
            Find(Of ComboBox)(form, "cbbChannel").SelectedIndex = 3
            ' The channel boxes on the two tabs mirror each other both ways, and the write below
            ' lands on channel 1, the last choice made.
            Assert.Equal(3, Find(Of ComboBox)(form, "cbbChannel_curr").SelectedIndex)
            Find(Of ComboBox)(form, "cbbChannel_curr").SelectedIndex = 1
            Assert.Equal(1, Find(Of ComboBox)(form, "cbbChannel").SelectedIndex)
            Enter(form, "tbVoltHex", "2000")
            Click(form, 1, "button3")
            Assert.Equal(&H2000, i8024W.ReadVoltageHex(6, 1))
        End Using
    End Sub
End Class

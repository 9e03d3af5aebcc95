' Drives an I-8024W analog output module through XPAC_IO.i8024W from a form where the user picks a
' slot and a channel, then sets a voltage or a current. Each quantity is held twice in shared
' fields: as a float (fvolt, fcurr) and as a raw 16-bit code (hvolt, hcurr). Track bars and
' float/hex text boxes all rewrite both fields and refresh the other controls, so the
' representations stay in step. Output buttons send either form, but only after button1 has
' initialized that slot in this session; otherwise they show a warning.
Option Strict Off

Partial Public Class Form1

    ''' <summary>
    ''' slot is one-based (combo index + 1), while channel is the zero-based combo index and is
    ''' shared by the voltage and current controls.
    ''' </summary>
    Private slot, channel As Integer
    Private fvolt, fcurr As Single
    Private hvolt, hcurr As Short
    ''' <summary>
    ''' Seven flags, indexed by slot - 1, cover slots 1 to 7; a flag is set only by button1_Click.
    ''' </summary>
    Private initialized(6) As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Shared Sub Main()

        Application.Run(Form1)
    End Sub

    Private Sub MessageBoxShowModuleNotInitialized(ByVal moduleName As String, ByVal slot As Integer)
        MessageBox.Show("Be sure to initialize " + moduleName + " first before using it.", _
        "Error! " + moduleName + " on slot " + slot.ToString() + " is not initialized!", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbbSlot.SelectedIndex = 0 :                slot = cbbSlot.SelectedIndex + 1 : lbVolt.Text = slot.ToString()
        cbbChannel.SelectedIndex = 0 :            cbbChannel_curr.SelectedIndex = 0
        channel = 0 :                             fvolt = 0 :          hvolt = 0
        Dim idx As Integer
        ' Clears every flag so each slot must be initialized again before output is allowed.
        For idx = 0 To 6 Step 1 : initialized(idx) = False : Next

        ' get I-8024W library version
        listView1.Items(0).SubItems(1).Text = XPAC_IO.i8024W.GetLibraryVersion()
        ' get I-8024W library building date
        listView1.Items(1).SubItems(1).Text = XPAC_IO.i8024W.GetLibraryDate()
    End Sub

    Private Sub cbbSlot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbSlot.SelectedIndexChanged
        slot = cbbSlot.SelectedIndex + 1
        lbVolt.Text = slot.ToString()
        lbCurr.Text = slot.ToString()
    End Sub


    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        XPAC_IO.i8024W.Initial(slot)
        ' The flag is set unconditionally; the result of Initial is not checked.
        initialized(slot - 1) = True
    End Sub

    ' =========================================================

    Private Sub cbbChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbChannel.SelectedIndexChanged
        channel = cbbChannel.SelectedIndex
        ' Mirrors the choice into the current-tab combo so both tabs always address the same
        ' channel.
        cbbChannel_curr.SelectedIndex = channel
    End Sub
    Private Sub trackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackBar1.ValueChanged
        hvolt = Convert.ToInt16(trackBar1.Value)
        ' Maps the signed code range onto −10 to 10 V, so −32768 gives −10 V and 32767 gives 10 V.
        ' Code 0 is not exactly 0 V: 32768 × 20 / 65535 − 10 ≈ 0.0002 V.
        fvolt = (Convert.ToSingle(hvolt) + 32768.0F) * 20.0F / 65535.0F - 10.0F
        tbVoltFloat.Text = fvolt.ToString("0.0000")
        tbVoltHex.Text = hvolt.ToString("X4")
    End Sub

    ' =========================================================

    Private Sub tbVoltFloat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVoltFloat.LostFocus
        ' Empty or non-numeric text keeps the last value.
        Dim volt As Single
        If Not Single.TryParse(tbVoltFloat.Text, volt) Then volt = fvolt
        If volt > 10 Then
            fvolt = 10
        ElseIf volt < -10 Then
            fvolt = -10
        Else
            fvolt = volt
        End If
        ' Inverse of the track bar mapping, e.g. 5 V gives 15 / 20 × 65535 − 32768 = 16383.25,
        ' which rounds to 16383; ±10 V gives exactly 32767 and −32768.
        hvolt = Convert.ToInt16((fvolt + 10) / 20 * 65535 - 32768)
        ' If the value actually changes, trackBar1_ValueChanged runs first and replaces fvolt with
        ' the voltage of the rounded code, so the text shown next is the quantized value.
        trackBar1.Value = hvolt
        tbVoltHex.Text = hvolt.ToString("X4")
        tbVoltFloat.Text = fvolt.ToString("0.0000")
    End Sub
    Private Sub tbVoltHex_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVoltHex.LostFocus
        Dim volt As Integer
        ' HexNumber accepts bare hex digits only, with no sign or "0x" prefix; unparsable text
        ' keeps the current code.
        If Not Int32.TryParse(tbVoltHex.Text, System.Globalization.NumberStyles.HexNumber, Nothing, volt) Then volt = hvolt
        ' Reads 8000 to FFFF as two's complement, e.g. FFFF becomes −1 and 8000 becomes −32768;
        ' larger values fall through to the clamp.
        If volt > 32767 AndAlso volt <= 65535 Then volt = volt - 65536
        If volt > 32767 Then
            hvolt = 32767
        ElseIf volt < -32768 Then
            hvolt = -32768
        Else
            hvolt = Convert.ToInt16(volt)
        End If
        ' Same code-to-voltage formula as trackBar1_ValueChanged, so every input path yields
        ' identical values.
        fvolt = (Convert.ToSingle(hvolt) + 32768.0F) * 20.0F / 65535.0F - 10.0F
        trackBar1.Value = hvolt
        tbVoltFloat.Text = fvolt.ToString("0.0000")
        tbVoltHex.Text = hvolt.ToString("X4")
    End Sub
    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        ' Guards against writing to a slot that was never initialized.
        If initialized(slot - 1) Then
            ' Sends the float voltage, while button3 sends the raw code instead.
            XPAC_IO.i8024W.VoltageOut(slot, channel, fvolt)
        Else
            MessageBoxShowModuleNotInitialized("I-8024W", slot)
        End If
    End Sub
    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        If initialized(slot - 1) Then
            XPAC_IO.i8024W.VoltageOut_Hex(slot, channel, hvolt)
        Else
            MessageBoxShowModuleNotInitialized("I-8024W", slot)
        End If
    End Sub

    ' =========================================================

    Private Sub cbbChannel_curr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbChannel_curr.SelectedIndexChanged
        channel = cbbChannel_curr.SelectedIndex
        cbbChannel.SelectedIndex = channel
    End Sub
    Private Sub trackBar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackBar2.ValueChanged
        hcurr = Convert.ToInt16(trackBar2.Value)
        ' Maps codes 0 to 32767 onto 0 to 20 mA, so 16384 gives about 10.0003 mA.
        fcurr = Convert.ToSingle(hcurr) * 20 / 32767
        tbCurrFloat.Text = fcurr.ToString("0.0000")
        tbCurrHex.Text = hcurr.ToString("X4")
    End Sub

    ' =========================================================

    Private Sub tbCurrFloat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCurrFloat.LostFocus
        Dim curr As Single
        If Not Single.TryParse(tbCurrFloat.Text, curr) Then curr = fcurr
        If curr > 20 Then
            fcurr = 20
        ElseIf curr < 0 Then
            fcurr = 0
        Else
            fcurr = curr
        End If
        ' Example: 10 mA gives 10 / 20 × 32767 = 16383.5, and Convert.ToInt16 rounds halves to
        ' even, giving 16384.
        hcurr = Convert.ToInt16(fcurr / 20 * 32767)
        trackBar2.Value = hcurr
        tbCurrHex.Text = hcurr.ToString("X4")
        tbCurrFloat.Text = fcurr.ToString("0.0000")
    End Sub
    Private Sub tbCurrHex_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCurrHex.LostFocus
        Dim curr As Integer
        If Not Int32.TryParse(tbCurrHex.Text, System.Globalization.NumberStyles.HexNumber, Nothing, curr) Then curr = hcurr
        ' Unlike the voltage hex box, there is no two's-complement step, so 8000 to FFFF clamp to
        ' 32767 (20 mA).
        If curr > 32767 Then
            hcurr = 32767
        ElseIf curr < 0 Then
            hcurr = 0
        Else
            hcurr = Convert.ToInt16(curr)
        End If
        fcurr = Convert.ToSingle(hcurr) * 20 / 32767
        trackBar2.Value = hcurr
        tbCurrFloat.Text = fcurr.ToString("0.0000")
        tbCurrHex.Text = hcurr.ToString("X4")
    End Sub
    Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
        If initialized(slot - 1) Then
            ' Sends the float current in mA to the shared channel.
            XPAC_IO.i8024W.CurrentOut(slot, channel, fcurr)
        Else
            MessageBoxShowModuleNotInitialized("I-8024W", slot)
        End If
    End Sub
    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        If initialized(slot - 1) Then
            ' Sends the raw 0 to 32767 code instead of the float value.
            XPAC_IO.i8024W.CurrentOut_Hex(slot, channel, hcurr)
        Else
            MessageBoxShowModuleNotInitialized("I-8024W", slot)
        End If
    End Sub

End Class

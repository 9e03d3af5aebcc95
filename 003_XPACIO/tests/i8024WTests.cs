using XPAC_IO;
using Xunit;

// Runs against the driver stand-in in stubs/, which keeps its state for the whole run: each test
// uses a slot and channel of its own.
public class i8024WTests
{
    [Fact]
    public void VoltageSetAsValueReadsBackAsValueAndCode()
    {
        i8024W.Initial(2);
        i8024W.VoltageOut(2, 0, -5.0f);
        // The demo's mapping: code = (volts + 10) / 20 * 65535 - 32768.
        Assert.Equal(-16384, i8024W.ReadVoltageHex(2, 0));
        Assert.Equal(-5.0f, i8024W.ReadVoltage(2, 0), 3);
    }

    [Fact]
    public void CurrentSetAsCodeReadsBackAsCodeAndValue()
    {
        i8024W.Initial(2);
        i8024W.CurrentOut_Hex(2, 1, 0x7FFF);
        Assert.Equal(0x7FFF, i8024W.ReadCurrentHex(2, 1));
        Assert.Equal(20.0f, i8024W.ReadCurrent(2, 1), 3);
    }

    [Fact]
    public void VoltageSetAsCodeAndCurrentAsValueReadBack()
    {
        i8024W.Initial(3);
        i8024W.VoltageOut_Hex(3, 2, 0x7FFF);
        i8024W.CurrentOut(3, 2, 10.0f);
        Assert.Equal(10.0f, i8024W.ReadVoltage(3, 2), 3);
        Assert.Equal(16384, i8024W.ReadCurrentHex(3, 2));
    }

    [Fact]
    public void VersionAndDateAreStrings()
    {
        Assert.Matches("^[0-9A-F]+$", i8024W.GetLibraryVersion());
        string date = i8024W.GetLibraryDate();
        Assert.Equal(64, date.Length);
        Assert.Matches(@"^[A-Z][a-z]{2} [ 0-9]\d \d{4}\0+$", date);
    }
}

using System;
using XPAC_IO;

// Initialises the module on slot 1, sets channel 0 to 5 V and channel 1 to code 4000 hex (about
// 10 mA), and reads both back as value and as code.
class Program
{
    static void Main()
    {
        Console.WriteLine("Library version " + i8024W.GetLibraryVersion() + ", date " + i8024W.GetLibraryDate().TrimEnd('\0'));
        i8024W.Initial(1);
        i8024W.VoltageOut(1, 0, 5.0f);
        i8024W.CurrentOut_Hex(1, 1, 0x4000);
        Console.WriteLine("channel 0: " + i8024W.ReadVoltage(1, 0).ToString("0.0000") + " V, code " + i8024W.ReadVoltageHex(1, 0).ToString("X4"));
        Console.WriteLine("channel 1: " + i8024W.ReadCurrent(1, 1).ToString("0.0000") + " mA, code " + i8024W.ReadCurrentHex(1, 1).ToString("X4"));
    }
}

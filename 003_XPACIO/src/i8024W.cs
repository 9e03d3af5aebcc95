/*
 * Wraps the native pac_i8024W.dll analog output driver. It can initialise a slot, write a voltage
 * or current to a channel as a float or raw integer, read back the last output value, and report
 * the driver's version and date. Every public output and read method forwards its arguments
 * unchanged to the native export named in its EntryPoint. The version and date imports sit in a
 * private nested class, and the public static methods turn their raw results into strings.
 */
using System;
using System.Text;
using System.Runtime.InteropServices;

namespace XPAC_IO
{
    /// <summary>
    /// Holds only static members. Slot and channel numbers are not checked here and reach the
    /// native driver as given.
    /// </summary>
    public class i8024W
    {
        //----------------------------------------------//
        //----------Initial The AO Module---------------//
        //----------------------------------------------//
        // --> Initial Slot 
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_Initial")]
        public static extern short Initial(int slot);
        //----------------------------------------------//
        //---------------Voltage Output-----------------//
        //----------------------------------------------//
        // --> Voltage Output(Float)
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_VoltageOut")]
        public static extern void VoltageOut(int slot, int channel, float fData);
        // --> Voltage Output (ByHex)
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_VoltageOut_Hex")]
        public static extern void VoltageOut_Hex(int slot, int channel, int hData);
        //----------------------------------------------//
        //---------------Current Output-----------------//
        //----------------------------------------------//
        // --> Current Output(Float)
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_CurrentOut")]
        public static extern void CurrentOut(int slot, int channel, float fData);
        // --> Current Output (ByHex)
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_CurrentOut_Hex")]
        public static extern void CurrentOut_Hex(int slot, int channel, int hData);
        //----------------------------------------------//
        //------------Read Last Data From AO------------//
        //----------------------------------------------//
        // --> Read Voltage Output
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_ReadVoltage")]
        public static extern float ReadVoltage(int slot, int channel);
        // --> Read Voltage Output (ByHex)
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_ReadVoltageHex")]
        public static extern int ReadVoltageHex(int slot, int channel);
        //----------------------------------------------//
        // --> Read Current Output
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_ReadCurrent")]
        public static extern float ReadCurrent(int slot, int channel);
        // --> Read Current Output (ByHex)
        [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_ReadCurrentHex")]
        public static extern int ReadCurrentHex(int slot, int channel);

        /// <summary>
        /// Keeps the raw version and date imports out of the public surface, so callers only see
        /// the string-returning wrappers below.
        /// </summary>
        private class pac_i8024W
        {
            //----------------------------------------------//
            //---------------Drvier Version-----------------//
            //----------------------------------------------//
            // --> Get Drvier Version Information
            [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_GetLibVersion")]
            public static extern short _GetLibVersion();
            //----------------------------------------------//
            // --> Get Drvier Create Date Information
            [DllImport("pac_i8024W.dll", EntryPoint = "pac_i8024W_GetLibDate")]
            public static extern void _GetLibDate(byte[] libDate);
        }

        public static string GetLibraryVersion()
        {
            // Formats the short as unpadded uppercase hexadecimal, so 0x0103 becomes "103" and a
            // negative value such as -1 becomes "FFFF".
            return pac_i8024W._GetLibVersion().ToString("X");
        }

        public static string GetLibraryDate()
        {
            // The native call writes the date text into this caller-allocated array, which starts
            // zeroed.
            byte[] tmpBuf = new byte[64];
            pac_i8024W._GetLibDate(tmpBuf);
            Encoding ascii = Encoding.ASCII;
            // ASCII maps one byte to one char, so the count is always 64.
            char[] ascii_chars = new char[ascii.GetCharCount(tmpBuf, 0, tmpBuf.Length)];
            // All 64 bytes are decoded, including the zero bytes after the text. Bytes above 0x7F
            // become '?'.
            ascii.GetChars(tmpBuf, 0, tmpBuf.Length, ascii_chars, 0);
            // The returned string is always 64 characters long, with any trailing zero bytes kept
            // as '\0' characters.
            return new String(ascii_chars);
        }
    }
}

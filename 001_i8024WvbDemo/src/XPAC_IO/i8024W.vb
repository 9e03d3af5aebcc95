' Declares the calls into pac_i8024W.dll for a module addressed by slot and channel. A slot is
' initialized, and then a channel's voltage or current can be written or read back, either as a
' Single or, through the _Hex variants, as an Integer. Two wrappers turn the library's version
' number and date into strings by way of a private nested class holding those raw imports.
Option Explicit On 
Imports System.Runtime.InteropServices
Imports System.Text

Namespace XPAC_IO
Public Class i8024W

    ''' <summary>
    ''' The form calls this for slot 1 on load and again whenever the slot selection changes, so it
    ''' runs before any VoltageOut from the button.
    ''' </summary>
    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_Initial")> _
    Public Shared Function Initial(ByVal slot As Integer) As Short
    End Function

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_VoltageOut")> _
    Public Shared Sub VoltageOut(ByVal slot As Integer, ByVal channel As Integer, ByVal fData As Single)
    End Sub

    ''' <summary>
    ''' Same target as VoltageOut, but the value goes across as an Integer instead of a Single.
    ''' </summary>
    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_VoltageOut_Hex")> _
    Public Shared Sub VoltageOut_Hex(ByVal slot As Integer, ByVal channel As Integer, ByVal hData As Integer)
    End Sub

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_CurrentOut")> _
    Public Shared Sub CurrentOut(ByVal slot As Integer, ByVal channel As Integer, ByVal fData As Single)
    End Sub

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_CurrentOut_Hex")> _
    Public Shared Sub CurrentOut_Hex(ByVal slot As Integer, ByVal channel As Integer, ByVal hData As Integer)
    End Sub

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_ReadVoltage")> _
    Public Shared Function ReadVoltage(ByVal slot As Integer, ByVal channel As Integer) As Single
    End Function

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_ReadVoltageHex")> _
    Public Shared Function ReadVoltageHex(ByVal slot As Integer, ByVal channel As Integer) As Integer
    End Function

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_ReadCurrent")> _
    Public Shared Function ReadCurrent(ByVal slot As Integer, ByVal channel As Integer) As Single
    End Function

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_ReadCurrentHex")> _
    Public Shared Function ReadCurrentHex(ByVal slot As Integer, ByVal channel As Integer) As Integer
    End Function

    ' Get Library Version.
    Public Shared Function GetLibraryVersion() As [String]
        ' The Short is formatted as uppercase hexadecimal with no prefix, so 258 (&H102) comes
        ' back as "102".
        Return pac_i8024W._GetLibVersion().ToString("X")
    End Function

    ' Get Library Date.
    Public Shared Function GetLibraryDate() As [String]
        Dim textEncoding As Encoding
        Dim chars As [Char]()
        ' Byte(63) allocates 64 bytes, 0 through 63, for the native call to fill.
        Dim byLibDate As [Byte]() = New [Byte](63) {}
        pac_i8024W._GetLibDate(byLibDate)
        textEncoding = Encoding.ASCII
        ' ASCII maps each byte to one char, so the string is always 64 chars and any zero bytes
        ' after the text remain as NUL characters instead of being trimmed.
        chars = New Char(textEncoding.GetCharCount(byLibDate, 0, byLibDate.Length) - 1) {}
        textEncoding.GetChars(byLibDate, 0, byLibDate.Length, chars, 0)
        Return New [String](chars)
    End Function

    ' DLL Export Function                      
    Private Class pac_i8024W
        ''' <summary>
        ''' Private, so the raw exports are reached only through GetLibraryVersion and
        ''' GetLibraryDate.
        ''' </summary>
        <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_GetLibVersion")> _
        Public Shared Function _GetLibVersion() As Short
        End Function

        ''' <summary>
        ''' The byte array is blittable, so it is pinned and passed as a pointer, and what the DLL
        ''' writes lands in the caller's buffer.
        ''' </summary>
        <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_GetLibDate")> _
        Public Shared Sub _GetLibDate(ByVal libDate As [Byte]())
        End Sub
    End Class 
End Class
End Namespace

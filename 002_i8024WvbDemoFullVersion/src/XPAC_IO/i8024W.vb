' Exposes a native analog-output driver library to .NET through static P/Invoke declarations, each
' addressed by a slot number and, for channel operations, a channel number. Output and read-back
' come in two forms: engineering values passed as Single, and raw codes passed as Integer through
' the Hex variants. The version and date helpers call into a private nested class that holds the
' library-information imports, and they convert those results to strings.
Imports System.Runtime
Imports System.Runtime.InteropServices


Namespace XPAC_IO
Public Class i8024W

#Region "Declare Functions of i8024W"

    ''' <summary>
    ''' The empty body never runs; DllImport binds the call to the named export, and the Short
    ''' result is passed back to the caller unchanged.
    ''' </summary>
    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_Initial")> _
Public Shared Function Initial(ByVal slot As Integer) As Short
    ' Initial Device

    End Function

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_VoltageOut")> _
Public Shared Sub VoltageOut(ByVal slot As Integer, ByVal channel As Integer, ByVal fData As Single)
        ' Analog Output: Voltage

    End Sub

    ''' <summary>
    ''' Unlike VoltageOut, this takes an Integer raw code, which goes straight to the native routine
    ''' with no scaling done here.
    ''' </summary>
    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_VoltageOut_Hex")> _
Public Shared Sub VoltageOut_Hex(ByVal slot As Integer, ByVal channel As Integer, ByVal hData As Integer)
        ' Analog Output: Voltage by Hex

    End Sub

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_CurrentOut")> _
Public Shared Sub CurrentOut(ByVal slot As Integer, ByVal channel As Integer, ByVal fData As Single)
        ' Analog Output: Current Loop

    End Sub

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_CurrentOut_Hex")> _
Public Shared Sub CurrentOut_Hex(ByVal slot As Integer, ByVal channel As Integer, ByVal hData As Integer)
        ' Analog Output: Current Loop by Hex

    End Sub

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_ReadVoltage")> _
Public Shared Function ReadVoltage(ByVal slot As Integer, ByVal channel As Integer) As Single
        ' Analog Output: Read Voltage

    End Function

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_ReadVoltageHex")> _
Public Shared Function ReadVoltageHex(ByVal slot As Integer, ByVal channel As Integer) As Integer
        ' Analog Output: Read Voltage by Hex

    End Function

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_ReadCurrent")> _
Public Shared Function ReadCurrent(ByVal slot As Integer, ByVal channel As Integer) As Single
        ' Analog Output: Read Current Loop

    End Function

    <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_ReadCurrentHex")> _
Public Shared Function ReadCurrentHex(ByVal slot As Integer, ByVal channel As Integer) As Integer
        ' Analog Output: Read Current Loop by Hex

    End Function

#End Region


#Region "Get Library Version About Function"

    Public Shared Function GetLibraryVersion() As String
        ' Get Library Version
        ' Hex without padding: a value of &H0105 returns "105".
        Return pac_i8024W._GetLibVersion().ToString("X")
    End Function

    Public Shared Function GetLibraryDate() As String
        ' Get Library Date
        Dim myDate(63) As Byte
        ' The byte array is pinned for the call, so whatever the native routine writes into its 64
        ' bytes is visible in myDate afterwards.
        pac_i8024W._GetLibDate(myDate)

        Dim myEncoder As System.Text.Encoding
        myEncoder = System.Text.Encoding.ASCII
        Dim charArray() As Char
        ' ASCII gives one char per byte, so charArray has 64 elements and the returned string
        ' keeps every byte, including any trailing zero bytes after the text.
        ReDim charArray(myEncoder.GetCharCount(myDate, 0, myDate.Length) - 1)
        myEncoder.GetChars(myDate, 0, myDate.Length, charArray, 0)
        Return (New String(charArray))
    End Function

#End Region


    ''' <summary>
    ''' Being nested and Private, the library-information imports can be reached only through
    ''' GetLibraryVersion and GetLibraryDate.
    ''' </summary>
    Private Class pac_i8024W

#Region "Declare Functions of Library Version"

        <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_GetLibVersion")> _
        Public Shared Function _GetLibVersion() As Short
        End Function

        <DllImport("pac_i8024W.dll", EntryPoint:="pac_i8024W_GetLibDate")> _
        Public Shared Sub _GetLibDate(ByVal libDate() As Byte)
        End Sub

#End Region

    End Class


End Class
End Namespace

' Stand-in for the OPOS LineDisplay control (a device, not to be had here). Open finds the device
' among the line displays the program registers; the other calls act on this control's own
' state. Each call and its result is written to standard output, with the two display lines
' after a change to them.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Win32

Namespace AxOposLineDisplay_CCO

    Public Class AxOPOSLineDisplay
        Inherits Control
        Implements ISupportInitialize

        ' OPOS result codes.
        Private Const OPOS_SUCCESS As Integer = 0
        Private Const OPOS_E_CLOSED As Integer = 101
        Private Const OPOS_E_NOTCLAIMED As Integer = 103
        Private Const OPOS_E_DISABLED As Integer = 105
        Private Const OPOS_E_ILLEGAL As Integer = 106
        Private Const OPOS_E_NOEXIST As Integer = 109
        Private Const COLUMNS As Integer = 20

        Private mOpen As Boolean
        Private mClaimed As Boolean
        Private mEnabled As Boolean
        Private mBlinkRate As Integer
        Private mResultCode As Integer
        Private ReadOnly mLines() As Char = New String(" "c, COLUMNS * 2).ToCharArray()
        Private mCursor As Integer

        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property ResultCode As Integer
            Get
                Return mResultCode
            End Get
        End Property

        ''' <summary>
        ''' Open here only checks that the name is registered and loads no service object, where the
        ''' OPOS control would.
        ''' </summary>
        Public Function Open(ByVal DeviceName As String) As Integer
            If mOpen Then Return Result("Open(""" & DeviceName & """)", OPOS_E_ILLEGAL)
            mOpen = IsRegistered(DeviceName)
            Return Result("Open(""" & DeviceName & """)", If(mOpen, OPOS_SUCCESS, OPOS_E_NOEXIST))
        End Function

        ''' <summary>
        ''' Timeout is only echoed, and the claim always succeeds once the device is open. The
        ''' claimed-by-another and timeout failures of the OPOS control never occur here.
        ''' </summary>
        Public Function ClaimDevice(ByVal Timeout As Integer) As Integer
            If Not mOpen Then Return Result("ClaimDevice(" & Timeout & ")", OPOS_E_CLOSED)
            mClaimed = True
            Return Result("ClaimDevice(" & Timeout & ")", OPOS_SUCCESS)
        End Function

        Public Property DeviceEnabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                If Not mOpen Then
                    Result("DeviceEnabled = " & value, OPOS_E_CLOSED)
                ElseIf Not mClaimed Then
                    Result("DeviceEnabled = " & value, OPOS_E_NOTCLAIMED)
                Else
                    mEnabled = value
                    Result("DeviceEnabled = " & value, OPOS_SUCCESS)
                End If
            End Set
        End Property

        Public Function CheckHealth(ByVal Level As Integer) As Integer
            ' Level is ignored and no health test runs. The code only reflects whether the device
            ' is open, claimed and enabled.
            Return Result("CheckHealth(" & Level & ")", EnabledCode())
        End Function

        Public Function ClearText() As Integer
            Dim code As Integer = EnabledCode()
            If code = OPOS_SUCCESS Then
                For i As Integer = 0 To mLines.Length - 1
                    mLines(i) = " "c
                Next
                mCursor = 0
            End If
            Return Result("ClearText()", code, True)
        End Function

        ''' <summary>
        ''' Writes Data from the cursor on, wrapping to the second line and back to the first.
        ''' </summary>
        Public Function DisplayText(ByVal Data As String, ByVal Attribute As Integer) As Integer
            ' Attribute is only echoed, so blinking and other text attributes never change the
            ' stored lines.
            Dim code As Integer = EnabledCode()
            If code = OPOS_SUCCESS Then
                For Each c As Char In Data
                    mLines(mCursor) = c
                    mCursor = (mCursor + 1) Mod mLines.Length
                Next
            End If
            Return Result("DisplayText(""" & Data & """, " & Attribute & ")", code, True)
        End Function

        ''' <summary>
        ''' Direction 1 is up, 2 down, 3 left and 4 right; what leaves the display is lost.
        ''' </summary>
        Public Function ScrollText(ByVal Direction As Integer, ByVal Units As Integer) As Integer
            Dim code As Integer = EnabledCode()
            If code = OPOS_SUCCESS AndAlso (Direction < 1 OrElse Direction > 4) Then code = OPOS_E_ILLEGAL
            If code = OPOS_SUCCESS Then
                Dim first As String = New String(mLines, 0, COLUMNS)
                Dim second As String = New String(mLines, COLUMNS, COLUMNS)
                Dim blank As String = New String(" "c, COLUMNS)
                Select Case Direction
                    Case 1 : If Units >= 1 Then first = If(Units = 1, second, blank) : second = blank
                    Case 2 : If Units >= 1 Then second = If(Units = 1, first, blank) : first = blank
                    Case 3 : first = Shift(first, Units) : second = Shift(second, Units)
                    Case 4 : first = Shift(first, -Units) : second = Shift(second, -Units)
                End Select
                Array.Copy((first & second).ToCharArray(), mLines, mLines.Length)
            End If
            Return Result("ScrollText(" & Direction & ", " & Units & ")", code, True)
        End Function

        Public Property BlinkRate As Integer
            Get
                Return mBlinkRate
            End Get
            Set(ByVal value As Integer)
                Dim code As Integer = EnabledCode()
                If code = OPOS_SUCCESS Then mBlinkRate = value
                Result("BlinkRate = " & value, code)
            End Set
        End Property

        Public Function ReleaseDevice() As Integer
            If Not mClaimed Then Return Result("ReleaseDevice()", OPOS_E_NOTCLAIMED)
            mClaimed = False
            mEnabled = False
            Return Result("ReleaseDevice()", OPOS_SUCCESS)
        End Function

        Public Function Close() As Integer
            If Not mOpen Then Return Result("Close()", OPOS_E_CLOSED)
            mOpen = False
            mClaimed = False
            mEnabled = False
            Return Result("Close()", OPOS_SUCCESS)
        End Function

        Private Function EnabledCode() As Integer
            If Not mOpen Then Return OPOS_E_CLOSED
            If Not mClaimed Then Return OPOS_E_NOTCLAIMED
            If Not mEnabled Then Return OPOS_E_DISABLED
            Return OPOS_SUCCESS
        End Function

        ''' <summary>
        ''' Moves a line's text left by Units characters (right when negative), filling with blanks.
        ''' </summary>
        Private Shared Function Shift(ByVal Line As String, ByVal Units As Integer) As String
            Dim padded As String = New String(" "c, COLUMNS) & Line & New String(" "c, COLUMNS)
            Units = Math.Max(-COLUMNS, Math.Min(COLUMNS, Units))
            Return padded.Substring(COLUMNS + Units, COLUMNS)
        End Function

        ''' <summary>
        ''' A device key or a logical device name under the LineDisplay key that the program writes.
        ''' </summary>
        Private Shared Function IsRegistered(ByVal DeviceName As String) As Boolean
            Dim path As String = If(IntPtr.Size = 8, "Software\Wow6432Node\OLEforRetail\ServiceOPOS\LineDisplay", "Software\OLEforRetail\ServiceOPOS\LineDisplay")
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(path)
                If key Is Nothing OrElse String.IsNullOrEmpty(DeviceName) Then Return False
                For Each name As String In key.GetSubKeyNames().Concat(key.GetValueNames())
                    If String.Equals(name, DeviceName, StringComparison.OrdinalIgnoreCase) Then Return True
                Next
            End Using
            Return False
        End Function

        ''' <summary>
        ''' Every call's text and code go to standard output here, where the tests capture them. The
        ''' OPOS control prints nothing.
        ''' </summary>
        Private Function Result(ByVal CallText As String, ByVal Code As Integer, Optional ByVal ShowLines As Boolean = False) As Integer
            mResultCode = Code
            Console.WriteLine("LineDisplay: " & CallText & " = " & Code)
            If ShowLines AndAlso Code = OPOS_SUCCESS Then
                Console.WriteLine("LineDisplay: [" & New String(mLines, 0, COLUMNS) & "]")
                Console.WriteLine("LineDisplay: [" & New String(mLines, COLUMNS, COLUMNS) & "]")
            End If
            Return Code
        End Function
    End Class

End Namespace

Option Explicit On 
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Namespace Interop
Partial Module NativeInput
#Region "키보드 보내기"
    'Windows API constants, types, function declarations and other
    'Windows-specific API elements.

    ' Types of input.
    Private Enum InputType
        INPUT_MOUSE = 0
        INPUT_KEYBOARD = 1
        INPUT_HARDWARE = 2
    End Enum

    ' Types of keyboard events.
    Private Enum KeyEventFlags
        KEYEVENTF_EXTENDEDKEY = &H1     ' The scan code was preceded by a prefix byte having the value 0xE0.
        KEYEVENTF_KEYUP = &H2           ' The key is being released.
        KEYEVENTF_SCANCODE = &H8        ' Scan code. The wVk member is ignored.
        KEYEVENTF_UNICODE = &H4         ' Unicode. The wScan member is ignored.
    End Enum

    ' Use to simulate keystrokes.
    ' wVk: specifies the Virtual Key code of the key.
    ' KeyboardInput.wScan: specifies the scan code of the key.
    '                      Scan codes are keyboard-dependent.
    ' KeyboardInput.dwFlags: 0 for normal press; 
    '                        KEYEVENTF_KEYUP for release.
    ' InputRecord._keyInput.time: the time it took to press the key. 
    '                  (Currently ignored.)
    ' InputRecord._keyInput.dwExtraInfo: extra data associated with the keystroke.
    '                       (Currently ignored.)
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure KeyboardInput
        ''' <summary>
        ''' Field order and sizes follow KEYBDINPUT as SendInput reads it. Reordering them breaks
        ''' the native layout.
        ''' </summary>
        Public wVk As Short         ' A virtual key code.
        Public wScan As Short       ' Hardware scan code for the key.
        Public dwFlags As KeyEventFlags
        Public time As Int32
        Public dwExtraInfo As Int32 ' Additional information associated with the keystroke.
    End Structure

    ' Technically structures that include unions to
    ' dummy structures should explicitly include 
    ' fields for the larger dummy structures even
    ' if they are not used.
    ' This uses dummy bytes instead.
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure InputRecord
        Public type As Int32
        Public _keyInput As KeyboardInput
        ''' <summary>
        ''' The eight bytes pad the union to the size of MOUSEINPUT, giving 28 bytes in total in a
        ''' 32-bit process. SendInput fails when cbSize differs from the native INPUT size.
        ''' </summary>
        Public dummy1 As Byte
        Public dummy2 As Byte
        Public dummy3 As Byte
        Public dummy4 As Byte
        Public dummy5 As Byte
        Public dummy6 As Byte
        Public dummy7 As Byte
        Public dummy8 As Byte
    End Structure

    ' Declare GetMessageExtraInfo.
    <DllImport("user32.dll", EntryPoint:="GetMessageExtraInfo")> _
    Private Function GetMessageExtraInfo() As IntPtr
    End Function

    ' Declare MapVirtualKey.
    <DllImport("user32.dll", EntryPoint:="MapVirtualKey")> _
    Private Function MapVirtualKey( _
            ByVal wCode As Int32, _
            ByVal wMapType As Int32) As Int32
    End Function

    ' Declare SendInput.
    <DllImport("user32.dll", EntryPoint:="SendInput")> _
    Private Function SendInput( _
            ByVal nInputs As Int32, _
            ByRef pInputs As InputRecord, _
            ByVal cbSize As Int32) As Int32
    End Function

    ' Declare GetAsyncKeyState.
    <DllImport("user32.dll", EntryPoint:="GetAsyncKeyState")> _
    Private Function GetAsyncKeyState(ByVal vKey As System.Windows.Forms.Keys) As Short
    End Function

    ' Declare GetKeyState.
    <DllImport("user32.dll", EntryPoint:="GetKeyState")> _
    Private Function GetKeyState(ByVal vKey As System.Windows.Forms.Keys) As Short
    End Function

    '--------------------------------------------------------------------
    ' Simulate a keystroke.
    '    키 값:System.Windows.Forms.Keys
    '--------------------------------------------------------------------
    Public Sub GS_SendKey(ByVal vKeyCode As Keys)
        ' Separate the key and modifier 
        ' flags into separate variables.
        Dim keyCode As Keys = vKeyCode And Keys.KeyCode
        ' Keys.KeyCode strips the modifier bits. So Keys.Control Or Keys.C sends Ctrl down, then C
        ' down and up, then Ctrl up.
        Dim shift_pressed As Boolean = (vKeyCode And Keys.Shift) <> 0
        Dim ctrl_pressed As Boolean = (vKeyCode And Keys.Control) <> 0
        Dim alt_pressed As Boolean = (vKeyCode And Keys.Alt) <> 0

        ' Press the modifier keys.
        If shift_pressed Then SendKeyInput(Keys.ShiftKey, 0)
        If ctrl_pressed Then SendKeyInput(Keys.ControlKey, 0)
        ' Keys.Menu is the Alt virtual key. Modifiers go down as Shift, Ctrl, Alt and come up in
        ' reverse order, so the main key arrives with all of them held.
        If alt_pressed Then SendKeyInput(Keys.Menu, 0)

        ' Press and release the main key.
        If keyCode <> 0 Then
            ' A value made only of modifier bits, such as Keys.Shift, sends just that modifier's
            ' press and release.
            SendKeyInput(keyCode, 0)

            If Not GF_IsKeyPress(keyCode) Then
                SendKeyInput(keyCode, KeyEventFlags.KEYEVENTF_KEYUP)
            End If
        End If

        ' Release the modifier keys.
        If alt_pressed Then
            ' Each modifier's release is sent only when Control.ModifierKeys does not report that
            ' modifier as down at this moment.
            If (CInt(Control.ModifierKeys) And Keys.Alt) = 0 Then
                SendKeyInput(Keys.Menu, KeyEventFlags.KEYEVENTF_KEYUP)
            End If
        End If

        If ctrl_pressed Then
            If (CInt(Control.ModifierKeys) And Keys.Control) = 0 Then
                SendKeyInput(Keys.ControlKey, KeyEventFlags.KEYEVENTF_KEYUP)
            End If
        End If

        If shift_pressed Then
            If (CInt(Control.ModifierKeys) And Keys.Shift) = 0 Then
                SendKeyInput(Keys.ShiftKey, KeyEventFlags.KEYEVENTF_KEYUP)
            End If
        End If
    End Sub

    '--------------------------------------------------------------------
    ' Send one key press or release through SendInput.
    '    키 값:System.Windows.Forms.Keys
    '--------------------------------------------------------------------
    Private Sub SendKeyInput(ByVal key_code As System.Windows.Forms.Keys, ByVal flags As KeyEventFlags)
        Dim input_record As New InputRecord
        input_record.type = InputType.INPUT_KEYBOARD
        With input_record._keyInput
            .wVk = CShort(key_code)
            .wScan = CShort(MapVirtualKey(CInt(key_code), 0))
            .dwFlags = flags Or GF_IsExtendedKey(key_code)
            .time = 0
            .dwExtraInfo = GetMessageExtraInfo().ToInt32()
        End With
        SendInput(1, input_record, Marshal.SizeOf(input_record))
    End Sub

    '--------------------------------------------------------------------
    ' Return True if the key is held down now.
    '    키 값:System.Windows.Forms.Keys
    '--------------------------------------------------------------------
    Private Function GF_IsKeyPress(ByVal key_code As System.Windows.Forms.Keys) As Boolean
        ' The high bit of GetAsyncKeyState is set while the key is down.
        Return (GetAsyncKeyState(key_code) And &H8000) <> 0
    End Function

    '--------------------------------------------------------------------
    ' Return KEYEVENTF_EXTENDEDKEY if this is an extended keyboard VK code.
    '    키 값:System.Windows.Forms.Keys
    '--------------------------------------------------------------------
    Private Function GF_IsExtendedKey(ByVal key_code As System.Windows.Forms.Keys) As KeyEventFlags
        ' These keys use the 0xE0 scan-code prefix. The flag separates them from the keypad or
        ' left-hand keys that share their scan codes.
        Select Case key_code
            Case Keys.Cancel, _
                Keys.Prior, _
                Keys.Next, _
                Keys.End, _
                Keys.Home, _
                Keys.Left, _
                Keys.Up, _
                Keys.Right, _
                Keys.Down, _
                Keys.PrintScreen, _
                Keys.Insert, _
                Keys.Delete, _
                Keys.Divide, _
                Keys.NumLock, _
                Keys.RShiftKey, _
                Keys.RControlKey, _
                Keys.RMenu

                Return KeyEventFlags.KEYEVENTF_EXTENDEDKEY
        End Select

        ' Zero means no flag, so the result can be Or-ed into dwFlags as it is.
        Return 0
    End Function


#End Region
End Module
End Namespace

' Fills combo boxes with the names of the system's MIDI output and input devices through winmm
' capability calls, and uploads a byte array to an output device as a series of SysEx messages on
' a background thread. A caller creates SysexUploader with an open OutputDevice, optionally sets
' use_feedback, then calls upload_sysex_byte_array_data; the worker slices the data into blocks
' and hands each to a short-lived sender thread. With feedback on, other code paces the upload by
' setting the public got_ack and wait_for_restart fields, while the caller polls uploading,
' get_Bytes_uploaded and errortext.
Imports System.Runtime.InteropServices
Imports System.Threading

Module midihelp

    'input device capabilities
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Structure MIDIINCAPS
        Public ManufacturerID As Short
        Public ProductID As Short
        Public DriverVersion As Integer
        ''' <summary>
        ''' The marshaller reads the device name as a fixed 32-character inline string.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32), VBFixedString(64)> Public Label As String
        Public Support As Integer
    End Structure

    'output device capabilities
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Structure MIDIOUTCAPS
        Public ManufacturerID As Short
        Public ProductID As Short
        Public DriverVersion As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32), VBFixedString(64)> Public Label As String
        Public Technology As Short
        Public Voices As Short
        Public Notes As Short
        Public ChannelMask As Short
        Public Support As Integer
    End Structure

    'declare midi input functions
    Public Declare Function midiInGetNumDevs Lib "winmm.dll" Alias "midiInGetNumDevs" () As Integer
    Public Declare Auto Function midiInGetDevCaps Lib "winmm.dll" _
        (ByVal uDeviceID As Integer, ByRef lpMidiInCaps As MIDIINCAPS, ByVal cbMidiInCaps As Integer) As Integer

    'declare midi output functions
    Public Declare Function midiOutGetNumDevs Lib "winmm.dll" Alias "midiOutGetNumDevs" () As Integer
    Public Declare Auto Function midiOutGetDevCaps Lib "winmm.dll" _
(ByVal uDeviceID As Integer, ByRef lpMidiOutCaps As MIDIOUTCAPS, ByVal cbMidiOutCaps As Integer) As Integer

    ''' <summary>
    ''' Shared scratch structures, overwritten by each capability query in the fill routines.
    ''' </summary>
    Public OutCaps As MIDIOUTCAPS
    Public InCaps As MIDIINCAPS

    ''' <summary>
    ''' "None" takes index 0, so an item's index is the winmm device ID plus one; with two devices,
    ''' device 1 lands at index 2.
    ''' </summary>
    Sub fill_outputdevice_combobox(ByRef combobox As ComboBox)
        combobox.Items.Add("None")
        For i As Integer = 0 To midiOutGetNumDevs() - 1
            midiOutGetDevCaps(i, OutCaps, Len(OutCaps))
            combobox.Items.Add(OutCaps.Label)
        Next
        combobox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same layout as the output list: index 0 is "None", device N sits at index N+1.
    ''' </summary>
    Sub fill_inputdevice_combobox(ByRef combobox As ComboBox)
        combobox.Items.Add("None")
        For i As Integer = 0 To midiInGetNumDevs() - 1
            midiInGetDevCaps(i, InCaps, Len(InCaps))
            combobox.Items.Add(InCaps.Label)
        Next
        combobox.SelectedIndex = 0
    End Sub

    Class SysexUploader
        Private _uploading As Boolean
        ReadOnly Property uploading
            Get
                Return _uploading
            End Get
        End Property

        Private _Bytes_uploaded As Integer
        ReadOnly Property get_Bytes_uploaded
            Get
                Return _Bytes_uploaded
            End Get
        End Property

        Dim sysex As Sanford.Multimedia.Midi.SysExMessage
        Dim OutputSysexBuffer As Sanford.Multimedia.Midi.SysExMessage
        Public sysexDataToSend As Byte()
        Dim OutputSysexBufferSender As Thread ' To Call Midi_Out_Send method from Another thread
        Dim upload_sysex_processor As Thread
        Dim Midi_Out As Sanford.Multimedia.Midi.OutputDevice
        Public use_feedback As Boolean
        Public upload_cancel As Boolean
        Public got_ack As Boolean
        Public errortext As String
        Public blocks_to_send As Integer
        Public block_size As Integer
        Public wait_for_restart As Boolean

        Public Sub New(ByVal Midi_Out As Sanford.Multimedia.Midi.OutputDevice)
            Me.Midi_Out = Midi_Out
            _uploading = False
            _Bytes_uploaded = 0
            ' Starts True so the first block goes out without waiting for an acknowledgement.
            got_ack = True
        End Sub

        ''' <summary>
        ''' Data must hold at least blocks_to_send times block_size bytes, or the worker fails
        ''' reading past its end.
        ''' </summary>
        Public Sub upload_sysex_byte_array_data(ByVal data As Byte(), ByVal blocks_to_send As Integer, _
                                                ByVal block_size As Integer, Optional ByVal wait_for_restart As Boolean = False)
            Me.blocks_to_send = blocks_to_send
            Me.block_size = block_size
            Me.wait_for_restart = wait_for_restart

            sysexDataToSend = data
            _uploading = True
            upload_sysex_processor = New Thread(AddressOf upload_sysex_processor_task)
            upload_sysex_processor.IsBackground = True
            upload_sysex_processor.Start()

        End Sub

        ''' <summary>
        ''' Sends the block last stored in OutputSysexBuffer; a device error is shown in a message
        ''' box instead of ending the worker.
        ''' </summary>
        Private Sub OutputSysexBufferSender_task()

            Try
                Midi_Out.Send(OutputSysexBuffer)
            Catch ex As Sanford.Multimedia.DeviceException
                MsgBox(ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' upload_cancel is not cleared here, so if it is still True from an earlier cancel no
        ''' block is sent; j starts at the default 0.
        ''' </summary>
        Private Sub upload_sysex_processor_task()

            _Bytes_uploaded = 0
            Dim i As Integer = 0
            Dim j As Integer
            Dim ack_watchdog As Integer = 0
            Dim sBuffer() As Byte

            errortext = ""

            Do While (j < blocks_to_send) And (upload_cancel = False)

                ' The array grows one slot per byte, so it ends exactly block_size long.
                sBuffer = New Byte(0) {}
                For k As Integer = i To i + block_size - 1
                    ReDim Preserve sBuffer(k - i)
                    sBuffer(k - i) = sysexDataToSend(k)

                Next
                If use_feedback Then
                    ack_watchdog = 0
                    ' Another thread clearing wait_for_restart ends this wait, or the timeout does;
                    ' 3000 sleeps of 5 ms is the 15-second timeout in the message.
                    While wait_for_restart
                        Thread.Sleep(5)
                        ack_watchdog += 1
                        If ack_watchdog = 3000 Then
                            got_ack = True
                            errortext = "Timeout waiting for upload request (15sec)"
                            upload_cancel = True
                            wait_for_restart = False

                        End If
                    End While

                    ack_watchdog = 0
                    ' Another thread is expected to set got_ack when the unit answers; 300 sleeps
                    ' of 5 ms give about 1.5 seconds.
                    While got_ack = False
                        Thread.Sleep(5)
                        ack_watchdog += 1
                        If ack_watchdog = 300 Then
                            got_ack = True
                            errortext = "Timeout waiting for response"
                            upload_cancel = True

                        End If
                    End While
                    ' Cleared so the next block must wait for a fresh acknowledgement.
                    got_ack = False
                Else
                    ' Without feedback, a fixed pause before each block gives the unit time to
                    ' process the previous one.
                    Thread.Sleep(750)
                End If
                ' A timeout, unit error or user cancel during the wait stops before this block.
                If upload_cancel Then Exit Do
                OutputSysexBuffer = New Sanford.Multimedia.Midi.SysExMessage(sBuffer)
                OutputSysexBufferSender = New Thread(AddressOf OutputSysexBufferSender_task)
                OutputSysexBufferSender.IsBackground = True

                OutputSysexBufferSender.Start()
                ' The count grows by exactly block_size per block.
                _Bytes_uploaded += sBuffer.Length
                i += block_size
                j += 1
            Loop
            ' Tells pollers the worker has finished, whether all blocks went out or the upload was
            ' cancelled.
            _uploading = False

        End Sub

    End Class

End Module

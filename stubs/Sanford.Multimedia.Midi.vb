' Stand-in for the Sanford.Multimedia and Sanford.Multimedia.Midi libraries, which no package
' registry serves, with only the members the editor uses. There is no MIDI hardware behind it:
' device 0 on both sides is a virtual pedalboard unit. Every SysEx message sent to it is written to
' standard output as one line of hex bytes, and the unit answers each block it receives with the
' acknowledgement F0 00 00 7E 40 id 0F F7 on every open, recording input. Any other device id
' throws DeviceException, as a port that does not exist would.
Imports System.Collections.Generic

Namespace Sanford.Multimedia

    Public Class DeviceException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ErrorEventArgs
        Inherits EventArgs

        Public ReadOnly Property [Error] As Exception

        Public Sub New(ByVal ex As Exception)
            [Error] = ex
        End Sub
    End Class

End Namespace

Namespace Sanford.Multimedia.Midi

    Public Class SysExMessage
        Private ReadOnly data As Byte()

        Public Sub New(ByVal message As Byte())
            data = CType(message.Clone(), Byte())
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Byte
            Get
                Return data(index)
            End Get
        End Property

        Public ReadOnly Property Length As Integer
            Get
                Return data.Length
            End Get
        End Property
    End Class

    Public Class SysExMessageEventArgs
        Inherits EventArgs

        Public ReadOnly Property Message As SysExMessage

        Public Sub New(ByVal message As SysExMessage)
            Me.Message = message
        End Sub
    End Class

    Public Class ChannelMessageEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Base of both port kinds: only device 0, the virtual unit, can be opened.
    ''' </summary>
    Public MustInherit Class MidiDevice
        Implements IDisposable

        Protected closed As Boolean

        Protected Sub New(ByVal deviceID As Integer)
            If deviceID <> 0 Then Throw New DeviceException("MIDI device " & deviceID & " does not exist.")
        End Sub

        Public ReadOnly Property Handle As IntPtr
            Get
                If closed Then Throw New ObjectDisposedException(Me.GetType().Name)
                Return New IntPtr(1)
            End Get
        End Property

        Public Overridable Sub Close()
            closed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OutputDevice
        Inherits MidiDevice

        Public Event [Error] As EventHandler(Of ErrorEventArgs)

        Public Sub New(ByVal deviceID As Integer)
            MyBase.New(deviceID)
        End Sub

        Public Sub Send(ByVal message As SysExMessage)
            If closed Then Throw New DeviceException("The MIDI output is closed.")
            Dim line As New System.Text.StringBuilder
            For i As Integer = 0 To message.Length - 1
                line.Append(message(i).ToString("X2")).Append(If(i < message.Length - 1, " ", ""))
            Next
            Console.WriteLine(line.ToString())
            InputDevice.Acknowledge(message)
        End Sub
    End Class

    Public Class InputDevice
        Inherits MidiDevice

        Private Shared ReadOnly recording As New List(Of InputDevice)
        Private sysex_buffer As Boolean

        Public Event ChannelMessageReceived As EventHandler(Of ChannelMessageEventArgs)
        Public Event SysExMessageReceived As EventHandler(Of SysExMessageEventArgs)

        Public Sub New(ByVal deviceID As Integer)
            MyBase.New(deviceID)
        End Sub

        Public Sub AddSysExBuffer()
            sysex_buffer = True
        End Sub

        Public Sub StartRecording()
            If closed Then Throw New DeviceException("The MIDI input is closed.")
            SyncLock recording
                If Not recording.Contains(Me) Then recording.Add(Me)
            End SyncLock
        End Sub

        Public Sub StopRecording()
            SyncLock recording
                recording.Remove(Me)
            End SyncLock
        End Sub

        Public Overrides Sub Close()
            StopRecording()
            MyBase.Close()
        End Sub

        ''' <summary>
        ''' The unit's answer to a block addressed to it (F0 00 00 7E 40, then its id in byte 5).
        ''' </summary>
        Friend Shared Sub Acknowledge(ByVal block As SysExMessage)
            If block.Length < 7 OrElse block(0) <> &HF0 OrElse block(3) <> &H7E OrElse block(4) <> &H40 Then Exit Sub
            Dim ack As New SysExMessage(New Byte() {&HF0, 0, 0, &H7E, &H40, block(5), &HF, &HF7})
            Dim listeners As InputDevice()
            SyncLock recording
                listeners = recording.ToArray()
            End SyncLock
            For Each device As InputDevice In listeners
                If device.sysex_buffer Then device.Receive(ack)
            Next
        End Sub

        Private Sub Receive(ByVal message As SysExMessage)
            RaiseEvent SysExMessageReceived(Me, New SysExMessageEventArgs(message))
        End Sub
    End Class

End Namespace

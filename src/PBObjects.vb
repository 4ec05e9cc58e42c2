' Holds the editor's in-memory model of a controller image and converts it to and from a raw 32 KB
' memory image and a SysEx dump. Master_BS_Data and Device_BS_Data each own a bankstick32 image
' and a sysex_file. Loading fills the image from an .rbs file, or by decoding a .syx dump, then
' checks the header bytes and copies fixed offsets into the model fields. Saving runs the other
' way: fill_bankstick_from_variables writes every field back into the image, toSysex encodes it,
' and the file name's extension picks which form is written. value_map moves a name table between
' a packed and a sparse form, and the row classes convert among footswitch, pedal and patch-action
' shapes through one interface.
Module PBObjects
#Region "Global Objects"

    Public reset_on_exit_Flag As Boolean
    ''' <summary>
    ''' Header bytes 0 and 1 of an image must equal these two values, or both load paths reject it;
    ''' both save paths write them back.
    ''' </summary>
    Public BS_Magic_Num1 As Object = HexToDec("50")
    Public BS_Magic_Num2 As Object = HexToDec("09")
    ''' <summary>
    ''' Saved in the low seven bits of header byte 3. The load paths turn those bits into decimal
    ''' text and parse it as hex, so a stored 22 becomes 34 and matches HexToDec("22").
    ''' </summary>
    Public BS_Current_Version As Object = 22
    Public EE_Current_Version As Object = 1

    Public selectedMIDIOUTindex As Integer
    Public selectedMIDIINindex As Integer

    ''' <summary>
    ''' The Trim and TrimEnd calls that use this strip only spaces, since names are held padded to
    ''' 16 characters.
    ''' </summary>
    Public trimchars() As Char = {" "}

    Private notenames() As String = {"C", "C#", "D", "D#", "E", "F", "F#", "G", "G#", "A", "A#", "B"}

    ''' <summary>
    ''' Counts octaves from -1 and writes the octave after a space, so 60 gives "C 4", 13 gives "C#
    ''' 0" and 0 gives "C -1".
    ''' </summary>
    Public Function get_note_name(ByVal evnt1) As String
        ' take note number and convert to piano note name.
        ' range is 0 - 127
        ' 60 = Middle C

        Dim note_name As String = ""
        Dim note As Object
        Dim oct As Integer

        note = evnt1

        oct = -1

        ' Each pass removes one octave, leaving note in 0..11 and the octave count in oct.
        Do While note >= 12
            note -= 12
            oct += 1
            If oct > 19 Then Exit Do
        Loop

        note_name = notenames(note) & " "

        ' A negative octave is printed as a minus sign followed by its size, which only notes 0 to
        ' 11 reach, as "-1".
        If oct < 0 Then
            oct = -oct
            note_name = note_name & "-" & oct
        Else
            note_name = note_name & oct
        End If

        Return note_name

    End Function

    ''' <summary>
    ''' Reads the string one character at a time, most significant first, and multiplies the running
    ''' total by 16 before adding each digit: "7f" gives 127 and "4A0" gives 1184. UCase makes
    ''' letters case-insensitive, an empty string gives 0, and a character other than 0-9 or A-F
    ''' makes CDbl throw.
    ''' </summary>
    Public Function HexToDec(ByVal Hex As String) As Double

        Dim Ndx As Long
        Dim HexDig As String
        Dim DecValue As Double

        Hex = UCase(Hex)

        For Ndx = 1 To Hex.Length
            HexDig = Mid(Hex, Ndx, 1)

            ' Letters A to F are turned into their numeric text so that CDbl below adds them the
            ' same way as digits.
            Select Case HexDig
                Case "A"
                    HexDig = 10
                Case "B"
                    HexDig = 11
                Case "C"
                    HexDig = 12
                Case "D"
                    HexDig = 13
                Case "E"
                    HexDig = 14
                Case "F"
                    HexDig = 15
                Case Else
                    HexDig = HexDig
            End Select

            DecValue = (DecValue * 16) + CDbl(HexDig)

        Next Ndx

        HexToDec = DecValue

    End Function

#End Region

#Region "Classes"

    ''' <summary>
    ''' Stored as one byte at offset 18 of each 20-byte controller or program record in a device
    ''' image.
    ''' </summary>
    Public Enum Handler_type
        PROGRAM_CHANGE = 0
        ON_OFF_ONLY = 1
        TAP_TEMPO = 2
        METER_ONLY = 3
        METER_OFF = 4
        METER_ON_OFF = 5
        METER_PAN = 6
        VALUE = 7
        USE_MAP_1 = 8
        USE_MAP_2 = 9
        USE_MAP_3 = 10
        USE_MAP_4 = 11
        USE_MAP_5 = 12
        USE_MAP_6 = 13
        USE_MAP_7 = 14
        USE_MAP_8 = 15
        USE_MAP_9 = 16
        USE_MAP_10 = 17
        NOTE_OFF = 18
        NOTE_ON = 19
        AFTER_TOUCH = 20
        PRESSURE = 21
        PITCH_BEND = 22
    End Enum

#Region "MIDI Rows"

    ''' <summary>
    ''' Lets a footswitch, pedal or patch-action row be copied into either of the other two shapes.
    ''' Each class returns itself, not a copy, for its own shape, so edits to that result change the
    ''' original row.
    ''' </summary>
    Public Interface MIDI_Settings_Row
        Function toDIN() As DIN_row
        Function toAIN() As AIN_Row
        Function toPatchAction() As patch_action_row
    End Interface

    ''' <summary>
    ''' One controller or program record of a device image: a 16-character name, the byte at record
    ''' offset 16 held as decimal text in param1, and the handler byte at offset 18.
    ''' </summary>
    Public Class midi_row
        Public name As String
        Public param1 As String
        Public handler As Handler_type

        ''' <summary>
        ''' Names come from the image padded to 16 characters, so the padding is dropped for
        ''' display.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return name.TrimEnd(trimchars)
        End Function
    End Class

#End Region

#Region "Data Objects"

    ''' <summary>
    ''' One packed value-map entry. pack_map gives the end-of-map entry the value &amp;H81, above
    ''' any real value.
    ''' </summary>
    Public Class value_name_row
        Public name As String
        Public value As Byte

        Public Overrides Function ToString() As String
            Return name.TrimEnd(trimchars)
        End Function
    End Class

    ''' <summary>
    ''' Holds a device value table in two forms. value_name is the packed list as stored in the
    ''' image, with num_entries used slots. unpacked_value_name is indexed by value 0..127, so one
    ''' line of text maps to one value. unpack_map builds the sparse form after loading, and
    ''' pack_map rebuilds the packed form before saving.
    ''' </summary>
    Public Class value_map
        ''' <summary>
        ''' The upper bound of 128 gives 129 slots, and the loops here only touch 0..127.
        ''' </summary>
        Public value_name(128) As value_name_row
        Public num_entries As Byte = 0
        Public unpacked_value_name(128) As String
        ''' <summary>
        ''' Index into unpacked_value_name of the EOM line. The constructor's 128 points at the
        ''' extra slot past all real values.
        ''' </summary>
        Public EOM_Value_Marker As Byte = 0

        Public Sub New()
            Dim x As Object

            EOM_Value_Marker = 128

            num_entries = 128

            ' Every packed slot starts blank with value 127, so after unpack_map all 128 sparse
            ' lines are empty.
            For x = 0 To 127
                unpacked_value_name(x) = ""
                value_name(x) = New value_name_row()
                value_name(x).name = ""
                value_name(x).value = 127
            Next
            unpack_map()

        End Sub

        ''' <summary>
        ''' Clears the sparse view, then fills it from the packed entries, then puts back the EOM
        ''' line if one was packed.
        ''' </summary>
        Sub unpack_map()
            Dim x As Integer
            Dim y As Integer
            Dim EOM_Max As Byte

            x = 0
            Do
                unpacked_value_name(x) = ""
                x += 1
            Loop While x <= 127

            ' this puts it in the braindead format
            ' brain dead format is sparse array of 128 ASCII strings. 
            ' Easy editing (1 line per value on text editor),
            ' suck for checking for dupes, repeated values etc or sorting.

            x = 0
            Do
                y = 0
                Do
                    If value_name(y).value = x And unpacked_value_name(x) = "" Then
                        unpacked_value_name(x) = value_name(y).name
                    End If
                    y += 1
                Loop While y <= 127
                x += 1
            Loop While x <= 127

            ' pack_map leaves the EOM entry right after the counted entries, at index num_entries,
            ' so it is looked for there; the cap keeps the index inside 0..127. Its value &H81
            ' never matches any x in the loop above, so this is the only place it is restored.
            EOM_Max = num_entries
            If EOM_Max > 127 Then
                EOM_Max = 127
            End If
            If value_name(EOM_Max).name.Trim(trimchars) = "EOM" Then
                ' Padded to 16 characters, like names read from an image.
                unpacked_value_name(EOM_Value_Marker) = "EOM             "
            End If

        End Sub

        Public Sub pack_map()
            Dim x As Integer

            num_entries = 0

            ' All 128 slots are blanked first, so entries left from a longer earlier list do not
            ' survive.
            For x = 0 To 127
                value_name(x).name = ""
                value_name(x).value = 127
            Next

            ' Packing algrithm
            ' Loop through brain dead map from 0 - 127.
            ' as you go, keep an index pointer equal to the highest value +1 in the
            ' new value name map. If the current non-blank value brain dead map string
            ' is not in the new value map, add it and increment the pointer, otherwise
            ' discard it (or you will never be able to move a value up the stack).

            x = 0
            Do While x <= 127
                ' A line of only spaces counts as blank. Each non-blank line is appended as it
                ' stands, with no comparison against names already added.
                If Replace(unpacked_value_name(x), " ", "") <> "" Then
                    value_name(num_entries).name = unpacked_value_name(x)
                    value_name(num_entries).value = x
                    ' The EOM line ends the walk: lines after it are not packed, and it is not
                    ' counted in num_entries.
                    If unpacked_value_name(x).Trim(trimchars) = "EOM" Then
                        value_name(num_entries).value = &H81
                        EOM_Value_Marker = x
                        Exit Do
                    Else
                        value_name(num_entries).value = x
                        num_entries += 1
                    End If
                End If
                x += 1
            Loop
            ' An empty map is still saved with a count of 1.
            If num_entries = 0 Then
                num_entries = 1
            End If

        End Sub

    End Class

#End Region

#Region "Cues and Cuelists"

    ''' <summary>
    ''' One of the master's 128 patches. It holds a name, one on/off action and one enable flag per
    ''' relay (held as 0 or 1 and packed into bits on save), and 32 MIDI actions. Upper bounds 8 and
    ''' 32 give one spare slot each, because the loops run 0..7 and 0..31.
    ''' </summary>
    Public Class patch_info

        Public name As String
        Public relay_enabled(8) As Byte
        Public relay_action(8) As Byte
        Public patch_action(32) As patch_action_row

        Public Sub New()
            Dim x As Object

            For x = 0 To 7
                relay_action(x) = 0
                relay_enabled(x) = 0
            Next

            ' Action z defaults to entry z, value &H7F and a control event, and starts disabled.
            For x = 0 To 31
                patch_action(x) = New patch_action_row()
                patch_action(x).bankstick = 0
                patch_action(x).enabled = 0
                patch_action(x).event_entry = CByte(x)
                patch_action(x).value = &H7F
                patch_action(x).event_type = Event_type.STAT_CONTROL
            Next

        End Sub

        Public Overrides Function ToString() As String
            Return name.TrimEnd(trimchars)
        End Function

    End Class

    Public Class cue
        Public patchnum As Byte
    End Class

    ''' <summary>
    ''' A named list of 128 cue steps, each naming the patch to recall. By default step y recalls
    ''' patch y.
    ''' </summary>
    Public Class cue_list
        Public cue(128) As cue
        Public name As String

        Public Sub New(Optional ByVal name As String = "New Cue List")
            Dim x As Object
            Me.name = name
            For x = 0 To 127
                cue(x) = New cue
                cue(x).patchnum = x
            Next

        End Sub

        Public Overrides Function ToString() As String
            Return name.TrimEnd(trimchars)
        End Function

    End Class

#End Region

#Region "Actions and Events"

    ''' <summary>
    ''' Values 0 to 7 fit the three bits 4 to 6 of the flag byte in footswitch, pedal and
    ''' patch-action records.
    ''' </summary>
    Public Enum Event_type
        STAT_NOTE_OFF = &H0
        STAT_NOTE_ON = &H1
        STAT_AFTER_TOUCH = &H2
        STAT_CONTROL = &H3
        STAT_PROGRAM = &H4
        STAT_PRESSURE = &H5
        STAT_PITCH_BEND = &H6
        STAT_SPECIAL = &H7
    End Enum

    ''' <summary>
    ''' One footswitch slot, matching a four-byte record at &amp;H6900: entry, low and high values,
    ''' a one-bit action, a bankstick index 0..7 and an event type.
    ''' </summary>
    Public Class DIN_row
        Implements MIDI_Settings_Row
        Public entry As Byte
        Public low_value As Byte
        Public high_value As Byte
        Public action As Byte
        Public bankstick As Byte
        Public event_type As Event_type

        ''' <summary>
        ''' New rows span the full 0..127 value range, with action 0.
        ''' </summary>
        Public Sub New(ByVal entry As Byte, ByVal evt_type As Event_type, Optional ByVal bankstick_num As Byte = 0)
            Me.entry = entry
            high_value = 127
            low_value = 0
            action = 0
            bankstick = bankstick_num
            Me.event_type = evt_type
        End Sub

        Public Function toDIN() As DIN_row Implements MIDI_Settings_Row.toDIN
            Return Me
        End Function

        ''' <summary>
        ''' Copies every field except action, which AIN_Row has no field for.
        ''' </summary>
        Public Function toAIN() As AIN_Row Implements MIDI_Settings_Row.toAIN
            Dim tmp As New AIN_Row
            tmp.bankstick = bankstick
            tmp.bankstick = bankstick
            tmp.event_type = event_type
            tmp.entry = entry
            tmp.high_value = high_value
            tmp.low_value = low_value
            Return tmp
        End Function

        ''' <summary>
        ''' A patch action holds a single value, so high_value is kept, low_value and action are
        ''' lost, and the copy is marked enabled.
        ''' </summary>
        Public Function toPatchAction() As patch_action_row Implements MIDI_Settings_Row.toPatchAction
            Dim tmp As New patch_action_row
            tmp.enabled = 1
            tmp.bankstick = bankstick
            tmp.event_type = event_type
            tmp.event_entry = entry
            tmp.value = high_value
            Return tmp
        End Function

    End Class

    ''' <summary>
    ''' One pedal setting, shaped like a footswitch row but without the action bit.
    ''' </summary>
    Public Class AIN_Row
        Implements MIDI_Settings_Row
        Public entry As Byte
        Public low_value As Byte
        Public high_value As Byte
        Public bankstick As Byte
        Public event_type As Event_type

        Public Function toAIN() As AIN_Row Implements MIDI_Settings_Row.toAIN
            Return Me
        End Function

        Public Function toDIN() As DIN_row Implements MIDI_Settings_Row.toDIN
            ' The constructor arguments only satisfy DIN_row's signature; the assignments below
            ' overwrite them.
            Dim tmp As New DIN_row(0, Event_type.STAT_NOTE_OFF)
            tmp.action = 0
            tmp.bankstick = bankstick
            tmp.event_type = event_type
            tmp.entry = entry
            tmp.high_value = high_value
            tmp.low_value = low_value
            Return tmp
        End Function

        Public Function toPatchAction() As patch_action_row Implements MIDI_Settings_Row.toPatchAction
            Dim tmp As New patch_action_row
            tmp.enabled = 1
            tmp.bankstick = bankstick
            tmp.event_type = event_type
            tmp.event_entry = entry
            tmp.value = high_value
            Return tmp
        End Function

    End Class

    ''' <summary>
    ''' One expression pedal: 128 four-byte setting records in the pedal's &amp;H200 block, plus the
    ''' fixed byte. Every setting starts as a 0..127 control event on the entry passed in, so
    ''' Master_BS_Data's pedal index becomes the default entry.
    ''' </summary>
    Public Class AIN_pedal
        Public midi_setting(128) As AIN_Row
        Public fixed As Byte = 0
        Public Sub New(ByVal entry As Byte)
            Dim y As Object
            For y = 0 To 127
                midi_setting(y) = New AIN_Row()
                midi_setting(y).low_value = 0
                midi_setting(y).high_value = 127
                midi_setting(y).bankstick = 0
                midi_setting(y).event_type = Event_type.STAT_CONTROL
                midi_setting(y).entry = entry
            Next
        End Sub
    End Class

    ''' <summary>
    ''' One of a patch's 32 actions: the enable flag, bankstick, event type, entry and the single
    ''' value sent.
    ''' </summary>
    Public Class patch_action_row
        Implements MIDI_Settings_Row
        Public enabled As Byte
        Public bankstick As Byte
        Public event_type As Event_type
        Public event_entry As Byte
        Public value As Byte

        Public Function toPatchAction() As patch_action_row Implements MIDI_Settings_Row.toPatchAction
            Return Me
        End Function

        ''' <summary>
        ''' low_value becomes 0 because a patch action carries only one value.
        ''' </summary>
        Public Function toAIN() As AIN_Row Implements MIDI_Settings_Row.toAIN
            Dim tmp As New AIN_Row
            tmp.bankstick = bankstick
            tmp.event_type = event_type
            tmp.entry = event_entry
            tmp.high_value = value
            tmp.low_value = 0
            Return tmp
        End Function

        Public Function toDIN() As DIN_row Implements MIDI_Settings_Row.toDIN
            Dim tmp As New DIN_row(0, Event_type.STAT_NOTE_OFF)
            tmp.action = 0
            tmp.bankstick = bankstick
            tmp.event_type = event_type
            tmp.entry = event_entry
            tmp.high_value = value
            tmp.low_value = 0
            Return tmp
        End Function

    End Class

#End Region

#Region "master class"

    ''' <summary>
    ''' A relay's name and on/off labels, each written as 16 characters in that relay's 48-byte
    ''' block at &amp;H6000.
    ''' </summary>
    Public Class relay_settings_row
        Public name As String = "                "
        Public is_invert_state_display As Integer = 0
        Public label_ON As String
        Public label_OFF As String

        Public Sub New(ByVal relay_num)
            name = "Relay " & relay_num
            label_ON = "       On       "
            label_OFF = "      Off       "
        End Sub

    End Class

    ''' <summary>
    ''' Model of a master image (type bit 1 in header byte 3). Loading runs
    ''' populate_bankstick_from_file, then processLoadedBankstick, then the version reader. save
    ''' runs fill_bankstick_from_variables and then toSysex.
    ''' </summary>
    Public Class Master_BS_Data

        Private Const BS_type As Integer = 1

        Public name As String
        Public channel As Byte

        Public patch(128) As patch_info
        Public cuelist(20) As cue_list
        ''' <summary>
        ''' Slots 0..15 default to control events on entries 0..15, and slots 16..143 to program
        ''' events on entries 0..127.
        ''' </summary>
        Public footswitch(144) As DIN_row
        Public pedal(8) As AIN_pedal

        Public sysex_file As New sysex_file
        Public bankstick_file As New bankstick32

        ''' <summary>
        ''' Three cue list indexes stored at image bytes 5 to 7; they default to 0, 1 and 2.
        ''' </summary>
        Public active_cuelist(2) As Integer
        ''' <summary>
        ''' Six values stored at image bytes 9 to 14. 130 is both the default and the largest value
        ''' accepted on load.
        ''' </summary>
        Public pedalswap(6) As Integer

        Public relay(8) As relay_settings_row

        Public Sub New()
            Dim x, y As Object

            name = "New Master"
            channel = &HF

            For x = 0 To 127
                patch(x) = New patch_info
                patch(x).name = "Patch " & x
            Next

            For x = 0 To 19
                cuelist(x) = New cue_list("New Cue List")
                cuelist(x).name = "Cuelist " & x + 1
            Next

            For x = 0 To 143
                y = x
                If y > 15 Then
                    y -= 16
                    footswitch(x) = New DIN_row(y, Event_type.STAT_PROGRAM, 0)
                Else
                    footswitch(x) = New DIN_row(y, Event_type.STAT_CONTROL, 0)
                End If
            Next

            For x = 0 To 7
                pedal(x) = New AIN_pedal(x)
            Next

            For x = 0 To UBound(active_cuelist)
                active_cuelist(x) = x
            Next

            For x = 0 To UBound(pedalswap)
                pedalswap(x) = 130
            Next

            For x = 0 To 7
                relay(x) = New relay_settings_row(x + 1)
            Next


        End Sub

        Public Overrides Function ToString() As String
            Return name.TrimEnd(trimchars)
        End Function

        ''' <summary>
        ''' Reads the whole file into memory, then builds bankstick_file from it directly for .rbs
        ''' or by decoding the SysEx for .syx, in any case. Any other extension leaves bankstick_file
        ''' as it was, and the header check still runs on it.
        ''' If the open fails, a message is shown and nothing changes.
        ''' </summary>
        Public Sub populate_bankstick_from_file(ByVal filename As String)
            Dim file_info As System.IO.FileInfo = New System.IO.FileInfo(filename)
            Dim file_stream As System.IO.FileStream
            Dim byte_array() As Byte
            Dim x As Long

            Try
                file_stream = file_info.OpenRead()
            Catch ex As Exception
                error_call("File IO Error")
                Exit Sub
            End Try

            x = file_stream.Length
            ' An empty file gives ReDim byte_array(-1), which is an empty array.
            ReDim byte_array(CInt(x - 1))
            If x > 0 Then
                file_stream.Read(byte_array, 0, CInt(x))
            End If
            file_stream.Close()

            If LCase(file_info.Extension) = ".rbs" Then
                bankstick_file.populate_from_byte_array(byte_array)
            ElseIf LCase(file_info.Extension) = ".syx" Then
                sysex_file.populate_from_byte_array(byte_array)
                bankstick_file = sysex_file.toBankstick32
            End If

            processLoadedBankstick()

        End Sub

        ''' <summary>
        ''' Checks header bytes 0 and 1, then splits byte 3 into a type bit (bit 7) and a version
        ''' (bits 0..6). Only type 1 with the version matching HexToDec("22") is read. Every failure
        ''' shows a message box and returns before any model field is touched.
        ''' </summary>
        Public Sub processLoadedBankstick()
            Dim version, typ As Byte

            Dim magic1 As Byte = bankstick_file.read(0)
            Dim magic2 As Byte = bankstick_file.read(1)

            If magic1 = BS_Magic_Num1 And _
            magic2 = BS_Magic_Num2 Then
                ' this is a PB bankstick
            Else
                error_call("File not compatable with PB")
                Exit Sub
            End If

            Dim vers_type As Byte = bankstick_file.read(HexToDec("0003"))
            typ = CByte(vers_type >> 7)
            ' The seven version bits are turned into decimal text and that text is parsed as hex,
            ' so a stored 22 becomes "22" and then 34.
            version = HexToDec(vers_type And HexToDec("7f"))

            If BS_type = typ Then
                Select Case version
                    Case HexToDec("22")
                        fill_variables_from_bankstick_v22(bankstick_file)
                    Case Else
                        error_call("ERROR: Can not load from version " & version)
                        Exit Sub
                End Select
            Else
                error_call("Wrong type: Trying to load Device file")
                Exit Sub
            End If

        End Sub

        ''' <summary>
        ''' Copies every field from the fixed layout: header at 0..&amp;H1F, 128 patch records of
        ''' &amp;H92 bytes from &amp;H20, 20 cue list records of &amp;H110 bytes from &amp;H4920,
        ''' relay bytes at 24560 and &amp;H6000, footswitches at &amp;H6900 and pedals at
        ''' &amp;H7000. Names are read as 16 raw characters, padding included.
        ''' </summary>
        Private Sub fill_variables_from_bankstick_v22(ByVal bs As bankstick32)
            Dim offset As Double
            Dim x, y, z As Object
            Dim chr As Char
            Dim pedalswap_offset As Integer
            Dim tmp_str As String
            Dim action As Byte
            Dim part As Byte
            Dim relay_action_bits, relay_enabled_bits As Byte
            Dim relay_num As Integer

            channel = bs.read(HexToDec("0004"))

            name = ""
            For y = 0 To 15
                chr = ChrW(bs.read(HexToDec("0010") + y))
                name = name & chr
            Next

            ' cuelist to pedal
            offset = HexToDec("0005")
            For y = 0 To UBound(active_cuelist)
                active_cuelist(y) = bs.read(offset + y)
                ' A cue list index above 29 is replaced by the slot's own number, which is also
                ' its default.
                If active_cuelist(y) > 29 Then
                    active_cuelist(y) = y
                End If
            Next

            ' pedal autoadapt
            pedalswap_offset = 9
            For y = 0 To 5
                pedalswap(y) = bs.read(pedalswap_offset + y)
                If pedalswap(y) > 130 Then
                    pedalswap(y) = 130
                End If
            Next

            ' patch names
            For x = 0 To 127
                tmp_str = ""
                For y = 0 To 15
                    ' Patch record: 16 name bytes, 32 four-byte actions from offset 16, relay
                    ' action bits at &H90 and relay enable bits at &H91. That is 146 bytes in all,
                    ' which is &H92.
                    chr = ChrW(bs.read(HexToDec("0020") + (HexToDec("92") * x) + y))
                    tmp_str = tmp_str & chr
                Next
                patch(x).name = tmp_str
                relay_action_bits = bs.read(HexToDec("0020") + (HexToDec("92") * x) + HexToDec("90"))
                relay_enabled_bits = bs.read(HexToDec("0020") + (HexToDec("92") * x) + HexToDec("91"))
                ' Relay y comes from bit 7 - y. Shifting left by y moves that bit to bit 7, then
                ' the mask and the shift right leave 0 or 1. For example &HA0 sets relays 0 and 2.
                For y = 0 To 7
                    part = relay_action_bits
                    part = part << y
                    part = CByte(part And HexToDec("80"))
                    part = part >> 7
                    patch(x).relay_action(y) = part
                    part = relay_enabled_bits
                    part = part << y
                    part = CByte(part And HexToDec("80"))
                    part = part >> 7
                    patch(x).relay_enabled(y) = part
                Next
                For z = 0 To 31
                    ' Each action holds its entry at +0, its value at +2 and a flag byte at +3,
                    ' with enable in bit 7 and event type in bits 4 to 6. Byte +1 is not read.
                    part = bs.read(HexToDec("0020") + (HexToDec("92") * x) + 16 + (z * 4) + 3)
                    patch(x).patch_action(z).enabled = CByte((part And HexToDec("80")) >> 7)
                    patch(x).patch_action(z).bankstick = CByte((part And HexToDec("07")) - 1)
                    patch(x).patch_action(z).event_type = CType((part And HexToDec("70")) >> 4, Event_type)
                    patch(x).patch_action(z).event_entry = bs.read(HexToDec("0020") + (HexToDec("92") * x) + 16 + (z * 4) + 0)
                    patch(x).patch_action(z).value = bs.read(HexToDec("0020") + (HexToDec("92") * x) + 16 + (z * 4) + 2)
                Next
            Next

            ' cue names
            For x = 0 To 19
                tmp_str = ""
                For y = 0 To 15
                    chr = ChrW(bs.read(HexToDec("4920") + (&H110 * x) + y))
                    tmp_str = tmp_str & chr
                Next
                cuelist(x).name = tmp_str
                For y = 0 To 127
                    ' Cue list record: 16 name bytes, then 128 two-byte steps whose first byte is
                    ' the patch number. 16 + 256 = 272 = &H110, and &H4920 = &H20 + 128 * &H92
                    ' places the lists right after the patches.
                    cuelist(x).cue(y).patchnum = bs.read(HexToDec("4920") + (&H110 * x) + 16 + (2 * y))
                Next
            Next

            ' Move relay data to varaiables
            For relay_num = 0 To 7
                ' 24560 is &H5FF0, which holds one display flag byte per relay.
                relay(relay_num).is_invert_state_display = bs.read(24560 + relay_num)
            Next

            For relay_num = 0 To 7
                tmp_str = ""
                For z = 0 To 15
                    ' Each relay owns 48 bytes from &H6000: name at +0, ON label at +16 and OFF
                    ' label at +32.
                    tmp_str = tmp_str & ChrW(bs.read(&H6000 + relay_num * 48 + z))
                Next
                relay(relay_num).name = tmp_str
                tmp_str = ""
                For z = 0 To 15
                    tmp_str = tmp_str & ChrW(bs.read(&H6000 + relay_num * 48 + z + 16))
                Next
                relay(relay_num).label_ON = tmp_str
                tmp_str = ""
                For z = 0 To 15
                    tmp_str = tmp_str & ChrW(bs.read(&H6000 + relay_num * 48 + z + 32))
                Next
                relay(relay_num).label_OFF = tmp_str
            Next

            ' Move footswitch data to varaiables
            For y = 0 To 143
                footswitch(y).entry = bs.read(HexToDec("6900") + (y * 4))
                footswitch(y).low_value = bs.read(HexToDec("6900") + (y * 4) + 1)
                footswitch(y).high_value = bs.read(HexToDec("6900") + (y * 4) + 2)
                ' Flag byte: action in bit 7, event type in bits 4 to 6, and in bits 0 to 2 a
                ' bankstick stored one above its value.
                part = bs.read(HexToDec("6900") + (y * 4) + 3)
                footswitch(y).action = CByte((part And HexToDec("80")) >> 7)
                footswitch(y).bankstick = CByte(part And HexToDec("07"))
                ' A stored 0 gives 7 and a stored n gives n - 1; fill_bankstick_from_variables
                ' applies the inverse.
                If footswitch(y).bankstick = 0 Then
                    footswitch(y).bankstick = 7
                Else
                    footswitch(y).bankstick = CByte(footswitch(y).bankstick - 1)
                End If

                footswitch(y).event_type = CType((part And HexToDec("70")) >> 4, Event_type)
            Next

            For x = 0 To 7
                For y = 0 To 127
                    ' Pedal x has 128 four-byte records in a &H200 block from &H7000. The eight
                    ' blocks end at &H8000, the end of the 32 KB image.
                    pedal(x).midi_setting(y).entry = bs.read(HexToDec("7000") + (x * HexToDec("200")) + (y * 4) + 0)
                    pedal(x).midi_setting(y).low_value = bs.read(HexToDec("7000") + (x * HexToDec("200")) + (y * 4) + 1)
                    pedal(x).midi_setting(y).high_value = bs.read(HexToDec("7000") + (x * HexToDec("200")) + (y * 4) + 2)
                    action = bs.read(HexToDec("7000") + (x * HexToDec("200")) + (y * 4) + 3)
                    pedal(x).midi_setting(y).bankstick = CByte((action And HexToDec("07")) - 1)
                    pedal(x).midi_setting(y).event_type = CType((action And HexToDec("70")) >> 4, Event_type)
                Next
                pedal(x).fixed = bs.read(HexToDec("6ff0") + x)
            Next

        End Sub

        ''' <summary>
        ''' Writes every model field into bankstick_file at the same offsets
        ''' fill_variables_from_bankstick_v22 reads. It overwrites in place, so bytes this method
        ''' does not write keep whatever the image already held.
        ''' </summary>
        Sub fill_bankstick_from_variables()
            Dim offset As Double
            Dim x, y, z As Object
            Dim chr As Char
            Dim action As Byte
            Dim event_info As Byte
            Dim patch_num As Byte
            Dim relay_action_bits, relay_enabled_bits As Byte
            Dim pedalswap_offset As Integer
            Dim cntr As Integer
            Dim relay_num As Integer

            bankstick_file.write(0, CByte(BS_Magic_Num1))
            bankstick_file.write(1, CByte(BS_Magic_Num2))

            ' Bit 7 set marks a master image, and the version goes in the low seven bits.
            event_info = &H80
            event_info = CByte(event_info Or BS_Current_Version)
            bankstick_file.write(HexToDec("0003"), event_info)

            bankstick_file.write(HexToDec("0004"), channel)

            ' cuelist to pedal
            offset = HexToDec("0005")
            For y = 0 To UBound(active_cuelist)
                bankstick_file.write(offset + y, CByte(active_cuelist(y)))
            Next

            ' pedal autoadapt
            pedalswap_offset = 9
            For y = 0 To 5
                bankstick_file.write(pedalswap_offset + y, CByte(pedalswap(y)))
            Next

            ' Names are written as exactly 16 bytes: longer text is cut and shorter text is padded
            ' with spaces. CByte raises an overflow for any character whose code is above 255.
            For y = 0 To 15
                If y < name.Length Then
                    chr = CChar(name.Substring(y, 1))
                Else
                    chr = " "
                End If
                bankstick_file.write(HexToDec("0010") + y, CByte(AscW(chr)))
            Next

            ' patch names
            For x = 0 To 127
                For y = 0 To 15
                    If y < patch(x).name.Length Then
                        chr = CChar(patch(x).name.Substring(y, 1))
                    Else
                        chr = " "
                    End If
                    bankstick_file.write(HexToDec("0020") + (HexToDec("92") * x) + y, CByte(AscW(chr)))
                Next
                relay_action_bits = 0
                relay_enabled_bits = 0
                ' Relay 0 is shifted in first and ends in bit 7, the reverse of the load loop.
                ' Relay actions 1,0,1,0,0,0,0,0 pack to &HA0.
                For y = 0 To 7
                    relay_action_bits = relay_action_bits << 1
                    relay_action_bits = relay_action_bits Or patch(x).relay_action(y)
                    relay_enabled_bits = relay_enabled_bits << 1
                    relay_enabled_bits = relay_enabled_bits Or patch(x).relay_enabled(y)
                Next
                bankstick_file.write(HexToDec("0020") + (HexToDec("92") * x) + HexToDec("90"), relay_action_bits)
                bankstick_file.write(HexToDec("0020") + (HexToDec("92") * x) + HexToDec("91"), relay_enabled_bits)
                For z = 0 To 31
                    ' Enable goes to bit 7, event type to bits 4 to 6, and the bankstick plus one
                    ' to the low bits.
                    action = patch(x).patch_action(z).enabled << 7
                    action = CByte(action Or patch(x).patch_action(z).event_type << 4)
                    action = CByte(action Or patch(x).patch_action(z).bankstick + 1)
                    bankstick_file.write(HexToDec("0020") + (HexToDec("92") * x) + 16 + (z * 4) + 3, action)
                    bankstick_file.write(HexToDec("0020") + (HexToDec("92") * x) + 16 + (z * 4) + 0, patch(x).patch_action(z).event_entry)
                    bankstick_file.write(HexToDec("0020") + (HexToDec("92") * x) + 16 + (z * 4) + 2, patch(x).patch_action(z).value)
                Next
            Next

            ' cue names
            For x = 0 To 19
                For y = 0 To 15
                    If y < cuelist(x).name.Length Then
                        chr = CChar(cuelist(x).name.Substring(y, 1))
                    Else
                        chr = " "
                    End If
                    bankstick_file.write(HexToDec("4920") + (&H110 * x) + y, CByte(AscW(chr)))
                Next
                For y = 0 To 127
                    ' Only the first byte of each two-byte cue step is written.
                    bankstick_file.write(HexToDec("4920") + (&H110 * x) + 16 + (2 * y), cuelist(x).cue(y).patchnum)
                Next
            Next


            ' relay settings
            For cntr = 0 To 7
                bankstick_file.write(24560 + cntr, CByte(relay(cntr).is_invert_state_display))
            Next

            For relay_num = 0 To 7
                For y = 0 To 15
                    If y < relay(relay_num).name.Length Then
                        chr = CChar(relay(relay_num).name.Substring(y, 1))
                    Else
                        chr = " "
                    End If
                    bankstick_file.write((&H6000) + (relay_num * 48) + y, CByte(AscW(chr)))
                Next
                For y = 0 To 15
                    If y < relay(relay_num).label_ON.Length Then
                        chr = CChar(relay(relay_num).label_ON.Substring(y, 1))
                    Else
                        chr = " "
                    End If
                    bankstick_file.write((&H6000) + (relay_num * 48) + y + 16, CByte(AscW(chr)))
                Next
                For y = 0 To 15
                    If y < relay(relay_num).label_OFF.Length Then
                        chr = CChar(relay(relay_num).label_OFF.Substring(y, 1))
                    Else
                        chr = " "
                    End If
                    bankstick_file.write((&H6000) + (relay_num * 48) + y + 32, CByte(AscW(chr)))
                Next

            Next

            For y = 0 To 143
                bankstick_file.write(HexToDec("6900") + (y * 4), footswitch(y).entry)
                bankstick_file.write(HexToDec("6900") + (y * 4) + 1, footswitch(y).low_value)
                bankstick_file.write(HexToDec("6900") + (y * 4) + 2, footswitch(y).high_value)
                action = CByte(footswitch(y).action << 7)
                action = CByte(action Or footswitch(y).event_type << 4)

                ' Inverse of the load mapping: bankstick 7 is stored as 0 and bankstick n as n +
                ' 1. So 0 becomes 1 and 6 becomes 7, all within three bits.
                If footswitch(y).bankstick = 7 Then
                    patch_num = 0
                Else
                    patch_num = CByte(footswitch(y).bankstick + 1)
                End If

                action = CByte(action Or patch_num)

                bankstick_file.write(HexToDec("6900") + (y * 4) + 3, action)
            Next

            For x = 0 To 7
                For y = 0 To 127
                    bankstick_file.write(HexToDec("7000") + (x * HexToDec("200")) + (y * 4) + 0, pedal(x).midi_setting(y).entry)
                    bankstick_file.write(HexToDec("7000") + (x * HexToDec("200")) + (y * 4) + 1, pedal(x).midi_setting(y).low_value)
                    bankstick_file.write(HexToDec("7000") + (x * HexToDec("200")) + (y * 4) + 2, pedal(x).midi_setting(y).high_value)
                    ' A pedal flag byte has no action bit: event type in bits 4 to 6 and bankstick
                    ' plus one in the low bits.
                    action = CByte(pedal(x).midi_setting(y).event_type << 4)
                    action = CByte(action Or (pedal(x).midi_setting(y).bankstick + 1))
                    pedal(x).midi_setting(y).event_type = CType((action And HexToDec("70")) >> 4, Event_type)
                    bankstick_file.write(HexToDec("7000") + (x * HexToDec("200")) + (y * 4) + 3, action)
                Next
                ' One fixed byte per pedal, in the eight bytes from &H6FF0.
                bankstick_file.write(HexToDec("6ff0") + x, pedal(x).fixed)
            Next

        End Sub

        ''' <summary>
        ''' Rebuilds the image from the model and encodes it as SysEx with bankstick number 0. It
        ''' writes the raw image when the name ends in .rbs, in any case, and the SysEx form for any
        ''' other name. FileMode.Create replaces an existing file of that name.
        ''' </summary>
        Public Sub save(ByVal filename As String, ByVal device_id As Integer)

            fill_bankstick_from_variables()
            ' The 0 goes into the high nibble of header byte 6 in every message.
            sysex_file = bankstick_file.toSysex(CByte(device_id), 0)
            Dim strm As New System.IO.FileStream(filename, System.IO.FileMode.Create)

            Try
                If filename.EndsWith(".rbs", StringComparison.OrdinalIgnoreCase) Then
                    ' The image is the first 32768 (&H8000) bytes, whether the array holds 32769
                    ' slots (New) or the loaded file's size. sysex_file.append always keeps one
                    ' slot past the last byte, so Length - 1 covers the whole dump.
                    strm.Write(bankstick_file.toByteArray, 0, HexToDec("8000"))
                Else
                    strm.Write(sysex_file.toByteArray, 0, sysex_file.toByteArray.Length - 1)
                End If
                strm.Close()
            Catch
                strm.Close()
                error_call("Unable to save file")
            End Try


        End Sub

    End Class

#End Region

#Region "Device Class"

    ''' <summary>
    ''' Model of a device image (type bit 0). It holds 128 controller and 128 program records of 20
    ''' bytes from &amp;H20, then 10 value maps of &amp;H902 bytes from &amp;H1420.
    ''' Actual_bankstick_num goes into the SysEx header on save and into the button text.
    ''' </summary>
    Public Class Device_BS_Data

        Private Const BS_type As Integer = 0

        Public name As String
        Private chan As Byte
        Private chan_string As String
        Public Actual_bankstick_num As Integer

        Public prog_change(128) As midi_row
        Public cc_change(128) As midi_row
        Public value_map(10) As value_map

        Public sysex_file As New sysex_file
        Public bankstick_file As New bankstick32

        ''' <summary>
        ''' Controller rows default to the VALUE handler, and program rows keep handler 0,
        ''' PROGRAM_CHANGE. Setting channel goes through the property, so chan_string is set as
        ''' well.
        ''' </summary>
        Public Sub New(ByVal bankstick_number)
            Dim x As Object

            name = "New Device"
            channel = 0

            For x = 0 To 127
                prog_change(x) = New midi_row
                prog_change(x).name = "Program " & x
                cc_change(x) = New midi_row
                cc_change(x).handler = Handler_type.VALUE
                cc_change(x).name = "Control " & x
            Next

            For x = 0 To 9
                Me.value_map(x) = New value_map
            Next
            Me.Actual_bankstick_num = bankstick_number

        End Sub

        Public Overrides Function ToString() As String
            Return name.TrimEnd(trimchars)
        End Function

        ''' <summary>
        ''' Bankstick 2, channel 0 and name "Amp" give "Bankstick 2 Ch 01", a line break, then
        ''' "Amp".
        ''' </summary>
        Public Function ToButtonString() As String
            Return "Bankstick " & Actual_bankstick_num & " Ch " & chan_string & vbCrLf & name.TrimEnd(trimchars)
        End Function

        ''' <summary>
        ''' Same flow as the master loader, ending in the device header check.
        ''' </summary>
        Public Sub populate_bankstick_from_file(ByVal filename As String)
            Dim file_info As System.IO.FileInfo = New System.IO.FileInfo(filename)
            Dim file_stream As System.IO.FileStream
            Dim byte_array() As Byte
            Dim x As Long

            Try
                file_stream = file_info.OpenRead()
            Catch ex As Exception
                error_call("File IO Error")
                Exit Sub
            End Try

            x = file_stream.Length
            ReDim byte_array(CInt(x - 1))
            If x > 0 Then
                file_stream.Read(byte_array, 0, CInt(x))
            End If
            file_stream.Close()

            If LCase(file_info.Extension) = ".rbs" Then
                bankstick_file.populate_from_byte_array(byte_array)
            ElseIf LCase(file_info.Extension) = ".syx" Then
                sysex_file.populate_from_byte_array(byte_array)
                bankstick_file = sysex_file.toBankstick32
            End If

            processLoadedbankstick()

        End Sub

        ''' <summary>
        ''' Same checks as the master version, but only type bit 0 is accepted, so a master image is
        ''' refused with a message.
        ''' </summary>
        Public Sub processLoadedbankstick()
            Dim version, typ As Byte

            Dim magic1 As Byte = bankstick_file.read(0)
            Dim magic2 As Byte = bankstick_file.read(1)

            If magic1 = BS_Magic_Num1 And _
            magic2 = BS_Magic_Num2 Then
                ' this is a PB bankstick
            Else
                error_call("File not compatable with PB")
                Exit Sub
            End If

            Dim vers_type As Byte = bankstick_file.read(HexToDec("0003"))
            typ = CByte(vers_type >> 7)
            version = HexToDec(vers_type And HexToDec("7f"))

            If BS_type = typ Then
                Select Case version
                    Case HexToDec("22")
                        fill_variables_from_bankstick_v22(bankstick_file)
                    Case Else
                        error_call("ERROR: Can not load from version " & version)
                        Exit Sub
                End Select
            Else
                error_call("Wrong type: Trying to load Master file")
                Exit Sub
            End If

        End Sub

        ''' <summary>
        ''' Controller record x sits at &amp;H20 + 20 * x, and program record p at &amp;H20 + 20 *
        ''' (p + 128), which is why the program loop runs &amp;H80 to 255. Each record is 16 name
        ''' bytes, param1 at +16 and handler at +18; bytes +17 and +19 are not read.
        ''' </summary>
        Private Sub fill_variables_from_bankstick_v22(ByVal bs As bankstick32)
            Dim x, y, z As Object
            Dim chr As Char
            Dim str As String

            channel = bs.read(HexToDec("0004"))

            name = ""
            For y = 0 To 15
                chr = ChrW(bs.read(HexToDec("0010") + y))
                name = name & chr
            Next

            For x = 0 To 127
                str = ""
                For y = 0 To 15
                    chr = ChrW(bs.read(HexToDec("20") + (20 * x) + y))
                    str = str & chr
                Next
                cc_change(x).name = str
                ' param1 is a String, so the byte is held as its decimal text, for example "12".
                cc_change(x).param1 = bs.read(HexToDec("20") + (20 * x) + 16)
                ' CType does not check the range, so a stored byte above 22 gives a Handler_type
                ' value that has no name.
                cc_change(x).handler = CType(bs.read(HexToDec("20") + (20 * x) + 18), Handler_type)
            Next

            For x = &H80 To 255
                str = ""
                For y = 0 To 15
                    chr = ChrW(bs.read(HexToDec("20") + (20 * x) + y))
                    str = str & chr
                Next
                prog_change(x - &H80).name = str
                prog_change(x - &H80).param1 = bs.read(HexToDec("20") + (20 * x) + 16)
                prog_change(x - &H80).handler = CType(bs.read(HexToDec("20") + (20 * x) + 18), Handler_type)
            Next


            For x = 0 To 9
                ' Each value map holds num_entries at +0, EOM_Value_Marker at +1 and 128 entries
                ' of 18 bytes from +2 (16 name bytes, value at +16). 2 + 128 * 18 = 2306 = &H902,
                ' and &H1420 = &H20 + 256 * 20.
                Me.value_map(x).num_entries = bs.read(HexToDec("1420") + (&H902 * x))
                Me.value_map(x).EOM_Value_Marker = bs.read(HexToDec("1421") + (&H902 * x))
                For y = 0 To 127
                    str = ""
                    For z = 0 To 15
                        chr = ChrW(bs.read(HexToDec("1420") + (&H902 * x) + 2 + (18 * y) + z))
                        str = str & chr
                    Next
                    Me.value_map(x).value_name(y).name = str
                    Me.value_map(x).value_name(y).value = bs.read(HexToDec("1420") + (&H902 * x) + 2 + (18 * y) + 16)
                Next
                ' Builds the sparse view shown for editing from the packed entries just read.
                Me.value_map(x).unpack_map()
            Next


        End Sub

        ''' <summary>
        ''' Writes the device model at the offsets the v22 reader uses. Each value map is packed
        ''' first, so edits made in the sparse view reach the image and the count and marker match
        ''' the entries written.
        ''' </summary>
        Sub fill_bankstick_from_variables()
            Dim x, y, z As Object
            Dim chr As Char
            Dim event_info As Byte

            bankstick_file.write(0, CByte(BS_Magic_Num1))
            bankstick_file.write(1, CByte(BS_Magic_Num2))

            ' Type bit 7 stays clear for a device image.
            event_info = 0
            event_info = CByte(event_info Or BS_Current_Version)
            bankstick_file.write(HexToDec("0003"), event_info)

            bankstick_file.write(HexToDec("0004"), CByte(channel))

            ' sets name
            For y = 0 To 15
                If y < name.Length Then
                    chr = CChar(name.Substring(y, 1))
                Else
                    chr = " "
                End If
                bankstick_file.write(HexToDec("0010") + y, CByte(AscW(chr)))
            Next

            For x = 0 To 127
                For y = 0 To 15
                    If y < cc_change(x).name.Length Then
                        chr = CChar(cc_change(x).name.Substring(y, 1))
                    Else
                        chr = " "
                    End If
                    bankstick_file.write(HexToDec("20") + (20 * x) + y, CByte(AscW(chr)))
                Next
                ' CByte parses param1's decimal text back into a byte.
                bankstick_file.write(HexToDec("20") + (20 * x) + 16, CByte(cc_change(x).param1))
                bankstick_file.write(HexToDec("20") + (20 * x) + 18, CByte(cc_change(x).handler))
            Next

            For x = &H80 To 255
                For y = 0 To 15
                    If y < prog_change(x - &H80).name.Length Then
                        chr = CChar(prog_change(x - &H80).name.Substring(y, 1))
                    Else
                        chr = " "
                    End If
                    bankstick_file.write(HexToDec("20") + (20 * x) + y, CByte(AscW(chr)))
                Next
                bankstick_file.write(HexToDec("20") + (20 * x) + 16, CByte(prog_change(x - &H80).param1))
                bankstick_file.write(HexToDec("20") + (20 * x) + 18, CByte(prog_change(x - &H80).handler))
            Next

            ' All 128 entries are written, including the blank slots pack_map cleared past the
            ' packed ones.
            For x = 0 To 9
                Me.value_map(x).pack_map()
                bankstick_file.write(HexToDec("1420") + (&H902 * x), Me.value_map(x).num_entries)
                bankstick_file.write(HexToDec("1421") + (&H902 * x), Me.value_map(x).EOM_Value_Marker)
                For z = 0 To 127
                    For y = 0 To 15
                        If y < Me.value_map(x).value_name(z).name.Length Then
                            chr = CChar(Me.value_map(x).value_name(z).name.Substring(y, 1))
                        Else
                            chr = " "
                        End If
                        bankstick_file.write(HexToDec("1420") + (&H902 * x) + 2 + (18 * z) + y, CByte(AscW(chr)))
                    Next
                    bankstick_file.write(HexToDec("1420") + (&H902 * x) + 2 + (18 * z) + 16, Me.value_map(x).value_name(z).value)
                Next
            Next

        End Sub

        ''' <summary>
        ''' Keeps the byte plus a two-digit, one-based label, so 0 gives "01" and 15 gives "16". A
        ''' value outside 0..255 makes CByte throw in the setter.
        ''' </summary>
        Public Property channel As Object
            Get
                Return chan
            End Get
            Set(ByVal value As Object)
                chan = CByte(value)
                chan_string = CStr(value + 1)
                chan_string = chan_string.PadLeft(2, "0")
            End Set
        End Property

        ''' <summary>
        ''' Same as the master save, except that the device's Actual_bankstick_num goes into the
        ''' SysEx headers.
        ''' </summary>
        Public Sub save(ByVal filename As String, ByVal device_id As Integer)

            fill_bankstick_from_variables()
            sysex_file = bankstick_file.toSysex(CByte(device_id), Actual_bankstick_num)
            Dim strm As New System.IO.FileStream(filename, System.IO.FileMode.Create)

            Try
                If filename.EndsWith(".rbs", StringComparison.OrdinalIgnoreCase) Then
                    strm.Write(bankstick_file.toByteArray, 0, HexToDec("8000"))
                Else
                    strm.Write(sysex_file.toByteArray, 0, sysex_file.toByteArray.Length - 1)
                End If
                strm.Close()
            Catch
                strm.Close()
                error_call("Unable to save file")
            End Try


        End Sub

    End Class

#End Region

#End Region

#Region "Support Objects"

    ''' <summary>
    ''' Shows a modal exclamation box. The loaders return right after calling it, before any model
    ''' field is changed.
    ''' </summary>
    Public Sub error_call(ByVal error_string As String)
        MsgBox(error_string, MsgBoxStyle.Exclamation, "Error")
    End Sub

    ''' <summary>
    ''' States of the SysEx decoder in sysex_file.toBankstick32, listed in the order one message
    ''' passes through them.
    ''' </summary>
    Public Class readState
        Public Const Check_F0 = 0
        Public Const Read_Header = 1
        Public Const Read_Data = 2
        Public Const Read_CheckSum = 3
        Public Const Check_F7 = 4

        Public Current_State As Integer
    End Class

    ''' <summary>
    ''' A growable byte buffer holding a SysEx dump, with location as the next write index.
    ''' </summary>
    Public Class sysex_file
        Private data() As Byte
        Public location

        Public Sub append(ByVal data As Byte)
            ' Each call resizes the array to location + 2 slots, so one spare slot always follows
            ' the last byte written.
            ReDim Preserve Me.data(location + 1)
            Me.data(location) = data
            location += 1
        End Sub


        ''' <summary>
        ''' Starts a new, empty dump with two slots.
        ''' </summary>
        Public Sub reset()
            location = 0
            ReDim data(1)
        End Sub

        Public Function get_data() As Byte()
            Return data
        End Function

        ''' <summary>
        ''' Returns the buffer itself, including the spare slot after the last byte.
        ''' </summary>
        Public Function toByteArray() As Byte()
            Return data
        End Function

        ''' <summary>
        ''' Decodes a dump of 1184-byte (&amp;H4A0) messages, the size toSysex writes, into a 32 KB
        ''' image with one 1024-byte page per message. Each message is an F0 byte, 10 header bytes,
        ''' then groups of eight 7-bit bytes. Each group unpacks to seven 8-bit bytes, written in
        ''' sequence from the start of the page.
        ''' </summary>
        Public Function toBankstick32() As bankstick32
            Dim bs32 As New bankstick32
            Dim bit_count As Integer
            Dim shift_byte() As Byte
            Dim bankstick_num, shift, distance_from_page_start, write_location As Integer
            Dim group_done As Boolean
            Dim checksum, cnt As Integer
            Dim state As readState
            Dim messages_per_bank As Double
            Dim start_shift As Integer
            Dim message_byte() As Byte = New Byte(9) {}
            Dim address, tmp_data, read_location As Integer
            Dim message_bytes() As Byte
            Dim x As Integer
            Dim i As Integer

            address = 0
            tmp_data = 0
            shift = 0
            bankstick_num = 0
            write_location = 0
            bit_count = 7
            start_shift = 6
            messages_per_bank = HexToDec("40")
            shift_byte = New Byte(8) {}
            state = New readState
            state.Current_State = readState.Check_F0
            cnt = 1
            message_bytes = New Byte(11) {}
            read_location = 0
            distance_from_page_start = 0
            checksum = 0
            group_done = False

            For x = 0 To UBound(Me.data)
                If state.Current_State = readState.Check_F0 Then
                    ' read the F0
                    x = read_location
                    read_location = read_location + HexToDec("4A0")
                    write_location = distance_from_page_start
                    distance_from_page_start = distance_from_page_start + 1024
                    address = 0
                    tmp_data = 0
                    shift = 0
                    bankstick_num = 0
                    bit_count = 7
                    messages_per_bank = HexToDec("40")
                    If Me.data(x) = HexToDec("F0") Then

                    End If
                    state.Current_State = readState.Read_Header
                ElseIf state.Current_State = readState.Read_Header Then
                    ' read the header
                    message_bytes(cnt) = Me.data(x)
                    ' After the tenth header byte, the next byte is data.
                    If cnt = 10 Then
                        cnt = 0
                        state.Current_State = readState.Read_Data
                    End If
                    cnt = cnt + 1
                ElseIf state.Current_State = readState.Read_Data Then
                    ' read the data
                    message_byte(address) = Me.data(x)
                    address = address + 1
                    group_done = False

                    ' Eight 7-bit bytes make 56 bits, packed most significant first. They are
                    ' split into seven bytes with shift_byte(0) the highest, which reverses the
                    ' packing in bankstick32.toSysex.
                    If address = 8 Then
                        Dim tmps As Long
                        Dim k As Integer

                        group_done = True
                        tmps = 0
                        For k = 0 To 7
                            tmps = tmps << 7
                            tmps = tmps Or (message_byte(k) And HexToDec("7f"))
                        Next k

                        shift = 6
                        For k = 0 To 6
                            shift_byte(shift) = tmps And HexToDec("FF")
                            tmps = tmps >> 8
                            shift = shift - 1

                        Next k

                        shift = 0
                        For i = write_location To write_location + 6
                            bs32.write(i, shift_byte(shift))
                            shift = shift + 1
                        Next
                        write_location = write_location + 7
                        ' reset the counter to count the number of 8 byte sections in each line
                        address = 0
                    End If

                ElseIf state.Current_State = readState.Read_CheckSum Then
                    checksum = Me.data(x)
                    state.Current_State = readState.Check_F7
                ElseIf state.Current_State = readState.Check_F7 Then
                    ' reset the state to Check_F0 to read in the next bankstick line
                    state.Current_State = readState.Check_F0
                End If

                ' A message has 1171 data bytes: 146 full groups plus three. Those three, with the
                ' checksum, the F7 and the next message's first three bytes, form one more group.
                ' Its first two output bytes are the two bytes toSysex packed into the three-byte
                ' tail, and they land at page offsets 1022 and 1023. The other five spill into the
                ' next page, where that message's first group overwrites them. Only that group
                ' ends past read_location - 3 and moves the state on.
                If x > read_location - 3 And group_done Then
                    group_done = False
                    state.Current_State = readState.Read_CheckSum
                End If

            Next x
            ' The last message has no next message to complete its tail group, so its two bytes
            ' are unpacked from the three tail bytes here.
            If state.Current_State = readState.Read_Data And address > 2 Then
                bs32.write(write_location, message_byte(0) << 1 Or message_byte(1) >> 6)
                bs32.write(write_location + 1, message_byte(1) << 2 Or message_byte(2) >> 5)
            End If

            Return bs32

        End Function

        ''' <summary>
        ''' The dump is used as given; nothing is checked until toBankstick32 walks it.
        ''' </summary>
        Public Sub populate_from_byte_array(ByVal Byte_Array() As Byte)
            data = Byte_Array
        End Sub

    End Class

    ''' <summary>
    ''' The 32 KB memory image as a byte array, read and written by absolute offset.
    ''' </summary>
    Public Class bankstick32
        Private data() As Byte
        Private location

        Public Sub New()
            ' An upper bound of 32768 gives 32769 slots, one more than the 32768 (&H8000) bytes
            ' the layouts use.
            ReDim data(32768)
        End Sub

        Public Sub write(ByVal location As Integer, ByVal data As Byte)
            Me.data(location) = data
            ' location tracks one past the last write, so append continues from there.
            Me.location = location + 1
        End Sub

        Public Function read(ByVal location As Integer) As Byte
            ' An image loaded from a shorter file is extended with zeros on first read, so offsets
            ' past its end read as 0 instead of failing.
            If data.Length < 32768 Then
                ReDim Preserve data(32768)
            End If
            Return data(location)
        End Function

        Public Sub append(ByVal data As Byte)
            Me.data(location) = data
            location += 1
        End Sub

        ''' <summary>
        ''' Zeroes every byte and rewinds append to offset 0.
        ''' </summary>
        Public Sub reset()
            Dim x As Object
            For x = 0 To UBound(data)
                data(x) = 0
            Next
            location = 0
        End Sub

        Public Function toByteArray() As Byte()
            Return data
        End Function

        ''' <summary>
        ''' Encodes the image as 32 SysEx messages of 1024 image bytes each, and 32 * 1024 = 32768.
        ''' Each message has 11 header bytes, 146 groups of eight 7-bit bytes carrying 1022 image
        ''' bytes, a three-byte tail carrying the last 2, a checksum and F7. That makes 1184 bytes
        ''' per message, the stride toBankstick32 expects.
        ''' </summary>
        Public Function toSysex(ByVal device_id As Byte, ByVal actual_bankstick_num As Byte) As sysex_file
            Dim sysex_file As New sysex_file
            Dim data_line(11) As Byte
            Dim shift_byte() As Byte = New Byte(8) {}
            Dim message_byte(7) As Byte
            Dim address_chunk_size As Object = HexToDec("401")
            Dim read_location As Object = 0
            Dim chunks_per_line As Object = 0
            Dim chunk_total As Object = 0
            Dim chunk_byte() As Byte
            Dim start_address As Double
            Dim addr_high, addr_mid, addr_low, band, patch_num, byte_sum As Byte
            Dim address As Short
            Dim chunk As Object
            Dim shift As Integer
            Dim reading As ULong
            Dim bankstick_num, i, x, y As Integer

            chunk_byte = New Byte(8) {}
            start_address = HexToDec("10000")
            ' With start_address &H10000 and address_chunk_size &H401, these give addr_high &H40,
            ' addr_mid 0, addr_low 1 and band 0. addr_high then rises by addr_low, which is 1,
            ' after each message, so the messages use &H40 to &H5F.
            addr_high = CByte((start_address >> 10) And HexToDec("7f"))
            addr_mid = CByte((start_address >> 3) And HexToDec("7f"))
            addr_low = CByte((address_chunk_size >> 10) And HexToDec("7f"))
            band = CByte((address_chunk_size >> 3) And HexToDec("7f"))

            patch_num = actual_bankstick_num

            For bankstick_num = 0 To 31
                byte_sum = 0
                address = 0
                data_line(0) = HexToDec("F0") 'sysex start
                data_line(1) = HexToDec("00")
                data_line(2) = HexToDec("00")
                data_line(3) = HexToDec("7e")
                data_line(4) = HexToDec("40")
                data_line(5) = device_id
                ' The bankstick number fills the high nibble and 2 the low one. Only the number's
                ' low four bits survive the Byte shift.
                data_line(6) = CByte(patch_num << 4 Or HexToDec("02")) ' function Block 1 write
                data_line(7) = addr_high
                data_line(8) = addr_mid
                data_line(9) = addr_low
                data_line(10) = band

                For i = 0 To 10
                    sysex_file.append(data_line(i))

                    ' The checksum starts with header bytes 7 to 10 and then adds every data byte,
                    ' modulo 256.
                    If i > 6 Then
                        chunk = byte_sum
                        chunk += data_line(i)
                        If chunk > 255 Then
                            chunk -= 256
                        End If
                        byte_sum = CByte(chunk And HexToDec("FF"))
                    End If
                Next

                ' Each pass packs 7 bytes into 56 bits, most significant first, and sends them as
                ' eight 7-bit bytes starting from the top. &HFF followed by six zero bytes gives
                ' &H7F, &H40 and six zeros. Bytes past the end of data count as zero.
                For y = 0 To 145
                    reading = 0
                    For x = 0 To 6
                        reading = reading << 8
                        If read_location < Me.data.Length Then
                            reading = reading Or Me.data(read_location)
                        End If
                        read_location = read_location + 1
                    Next

                    shift = 7
                    For x = 0 To 7
                        chunk_byte(shift) = CByte((reading And HexToDec("7f")))
                        reading = reading >> 7
                        shift = shift - 1
                    Next
                    For x = 0 To 7
                        sysex_file.append(chunk_byte(x))
                        chunk = byte_sum
                        chunk += chunk_byte(x)
                        If chunk > 255 Then
                            chunk -= 256
                        End If
                        byte_sum = CByte(chunk And HexToDec("FF"))

                    Next

                Next
                ' write out the last little chunk
                reading = 0
                ' The last 2 of the 1024 bytes are shifted up 5 bits to fill 21 bits and sent as
                ' three 7-bit bytes, so &H8001 becomes &H40, &H00, &H20.
                For x = 0 To 1
                    reading = CULng((reading << 8 And HexToDec("FFFF")))

                    If read_location <= UBound(Me.data) Then
                        reading = reading Or Me.data(read_location)
                        read_location += 1
                    End If
                Next
                reading = reading << 5

                shift = 2
                For x = 0 To 2
                    chunk_byte(shift) = CByte(reading And HexToDec("7f"))
                    reading = reading >> 7
                    shift = shift - 1
                Next
                For x = 0 To 2
                    sysex_file.append(chunk_byte(x))
                    chunk = byte_sum
                    chunk += chunk_byte(x)
                    If chunk > 255 Then
                        chunk -= 256
                    End If
                    byte_sum = CByte(chunk And HexToDec("FF"))
                Next
                ' Negated and masked to seven bits, so that the summed bytes plus the checksum
                ' make a multiple of 128. A sum of 5 gives &H7B.
                byte_sum = CByte(-1 * byte_sum And HexToDec("7F"))

                sysex_file.append(byte_sum)
                sysex_file.append(HexToDec("f7"))
                ' Advances the address byte for the next message.
                addr_high = CByte(addr_high + addr_low)
            Next
            Return sysex_file
        End Function

        ''' <summary>
        ''' Keeps the given array itself as the image, so its size becomes the image size.
        ''' </summary>
        Public Sub populate_from_byte_array(ByVal Byte_Array() As Byte)
            data = Byte_Array
        End Sub
    End Class


#End Region
End Module

''' <summary>
''' Drives the first MIDI output device through the Windows multimedia API. The constructor opens
''' the device and keeps its handle, and each method then packs a channel message into one Integer
''' and sends it with midiOutShortMsg. The timed play methods send a note-on, block the calling
''' thread for the duration, then send the matching note-off, so calls made one after another play
''' their notes in sequence. SetMusicalInstrument changes the sound a channel uses for the notes
''' that follow. The nested enums name note numbers, channels and instruments.
''' </summary>
Public Class Fenvira_Multimedia_NotesPlayer
    ''' <summary>
    ''' Output device handle, written by midiOutOpen in the constructor and read by every send in
    ''' this class.
    ''' </summary>
    Dim MIDIOutHandle As Integer

    Sub New()
        ' Opens device ID 0, the first MIDI output device, with no callback, instance data or
        ' flags; the handle comes back through the ByRef first argument.
        midiOutOpen(MIDIOutHandle, 0, 0, 0, 0)
    End Sub

    Public Overloads Sub Fenvira_PlayNote(ByRef NoteBetween0And127 As Integer, ByRef VolumeBetween0And127 As Integer, ByVal ChannelBetween0And15 As Integer, ByVal DurationInMilliseconds As Integer)
        Dim Message As Integer
        ' Packs a MIDI note-on short message: the low byte is status &H90 plus the channel, the
        ' next byte is the note, and the third byte is the volume (velocity). Example: note 60,
        ' volume 100, channel 2 gives &H92 + &H3C00 + &H640000 = &H643C92. No range is checked, so
        ' a channel above 15 changes the status byte and a note above 255 spills into the volume
        ' byte.
        Message = &H90 + NoteBetween0And127 * &H100 + VolumeBetween0And127 * &H10000 + ChannelBetween0And15
        midiOutShortMsg(MIDIOutHandle, Message)
        ' The sleep blocks the calling thread for the whole duration, then a note-off
        ' (status &H80 plus the channel, same note) ends the note.
        System.Threading.Thread.Sleep(DurationInMilliseconds)
        ' The velocity byte is left at zero; with note 60 on channel 2 this sends &H3C82.
        midiOutShortMsg(MIDIOutHandle, &H80 + NoteBetween0And127 * &H100 + ChannelBetween0And15)
    End Sub

    ''' <summary>
    ''' Sends only the note-on and returns at once. The note keeps sounding until a note-off for the
    ''' same note and channel, or a note-on with volume 0, reaches the device, and this overload
    ''' sends neither.
    ''' </summary>
    Public Overloads Sub Fenvira_PlayNote(ByRef NoteBetween0And127 As Integer, ByRef VolumeBetween0And127 As Integer, ByVal ChannelBetween0And15 As Integer)
        Dim Message As Integer
        Message = &H90 + NoteBetween0And127 * &H100 + VolumeBetween0And127 * &H10000 + ChannelBetween0And15
        midiOutShortMsg(MIDIOutHandle, Message)
    End Sub


    '// "36" is C, "37" is C sharp, "38" is D and so on
    '// Octave 0 is 0 to 11, octave 1 is 12 to 23, octave 2 is 24 to 35, and so on (see below)
    '// Octave 5 is the one starting from 60 (Middle C), with "Note" 0 being Middle C itself, 1 being middled C sharp.
    '// Octave 6 starts from 72.
    Public Sub Fenvira_PlayNoteEnum(ByRef Note As Notes, ByRef VolumeBetween0And127 As Integer, ByVal ChannelBetween0And15 As Integer, ByVal DurationInMilliseconds As Integer)
        Dim Message As Integer
        ' The packing matches Fenvira_PlayNote, with the enum's value as the note number;
        ' Octave05NoteC puts &H3C00 in the second byte.
        Message = &H90 + Note * &H100 + VolumeBetween0And127 * &H10000 + ChannelBetween0And15
        midiOutShortMsg(MIDIOutHandle, Message)
        System.Threading.Thread.Sleep(DurationInMilliseconds)
        midiOutShortMsg(MIDIOutHandle, &H80 + Note * &H100 + ChannelBetween0And15)
    End Sub

    ''' <summary>
    ''' Every BasicOctaveNotes value lies between 72 and 83, so this method can play only the twelve
    ''' notes from Octave06NoteC to Octave06NoteB.
    ''' </summary>
    Public Sub Fenvira_PlayNoteBasicOctaveEnum(ByRef Note As BasicOctaveNotes, ByRef VolumeBetween0And127 As Integer, ByVal ChannelBetween0And15 As Integer, ByVal DurationInMilliseconds As Integer)
        Dim Message As Integer
        ' Packed exactly as in Fenvira_PlayNote; only the range of accepted notes
        ' differs.
        Message = &H90 + Note * &H100 + VolumeBetween0And127 * &H10000 + ChannelBetween0And15
        midiOutShortMsg(MIDIOutHandle, Message)
        System.Threading.Thread.Sleep(DurationInMilliseconds)
        midiOutShortMsg(MIDIOutHandle, &H80 + Note * &H100 + ChannelBetween0And15)
    End Sub

    Public Sub SetMusicalInstrument(ByVal MusicalInstrument As Integer, ByVal ChannelBetween0And15 As Integer)
        Dim Message As Integer
        ' Builds a program change message: status &HC0 plus the channel in the low byte and the
        ' instrument number in the next byte, with no third byte. Example: Violin (40) on channel
        ' 1 gives &H2800 + &HC1 = &H28C1. The new instrument applies to notes started on that
        ' channel afterwards.
        Message = MusicalInstrument * &H100 + &HC0 + ChannelBetween0And15
        midiOutShortMsg(MIDIOutHandle, Message)
    End Sub

    ''' <summary>
    ''' The values are MIDI note numbers, one per semitone and twelve to an octave. They stop at 127
    ''' (Octave10NoteG) because a data byte holds seven bits.
    ''' </summary>
    Public Enum Notes
        Octave00NoteC = 0 '0 - 11 represent Octave 0
        Octave00NoteCsharp = 1
        Octave00NoteD = 2
        Octave00NoteDsharp = 3
        Octave00NoteE = 4
        Octave00NoteF = 5
        Octave00NoteFsharp = 6
        Octave00NoteG = 7
        Octave00NoteGsharp = 8
        Octave00NoteA = 9
        Octave00NoteAsharp = 10
        Octave00NoteB = 11
        Octave01NoteC = 12
        Octave01NoteCsharp = 13
        Octave01NoteD = 14
        Octave01NoteDsharp = 15
        Octave01NoteE = 16
        Octave01NoteF = 17
        Octave01NoteFsharp = 18
        Octave01NoteG = 19
        Octave01NoteGsharp = 20
        Octave01NoteA = 21
        Octave01NoteAsharp = 22
        Octave01NoteB = 23
        Octave02NoteC = 24
        Octave02NoteCsharp = 25
        Octave02NoteD = 26
        Octave02NoteDsharp = 27
        Octave02NoteE = 28
        Octave02NoteF = 29
        Octave02NoteFsharp = 30
        Octave02NoteG = 31
        Octave02NoteGsharp = 32
        Octave02NoteA = 33
        Octave02NoteAsharp = 34
        Octave02NoteB = 35
        Octave03NoteC = 36
        Octave03NoteCsharp = 37
        Octave03NoteD = 38
        Octave03NoteDsharp = 39
        Octave03NoteE = 40
        Octave03NoteF = 41
        Octave03NoteFsharp = 42
        Octave03NoteG = 43
        Octave03NoteGsharp = 44
        Octave03NoteA = 45
        Octave03NoteAsharp = 46
        Octave03NoteB = 47
        Octave04NoteC = 48
        Octave04NoteCsharp = 49
        Octave04NoteD = 50
        Octave04NoteDsharp = 51
        Octave04NoteE = 52
        Octave04NoteF = 53
        Octave04NoteFsharp = 54
        Octave04NoteG = 55
        Octave04NoteGsharp = 56
        Octave04NoteA = 57
        Octave04NoteAsharp = 58
        Octave04NoteB = 59
        Octave05NoteC = 60
        Octave05NoteCsharp = 61
        Octave05NoteD = 62
        Octave05NoteDsharp = 63
        Octave05NoteE = 64
        Octave05NoteF = 65
        Octave05NoteFsharp = 66
        Octave05NoteG = 67
        Octave05NoteGsharp = 68
        Octave05NoteA = 69
        Octave05NoteAsharp = 70
        Octave05NoteB = 71
        Octave06NoteC = 72
        Octave06NoteCsharp = 73
        Octave06NoteD = 74
        Octave06NoteDsharp = 75
        Octave06NoteE = 76
        Octave06NoteF = 77
        Octave06NoteFsharp = 78
        Octave06NoteG = 79
        Octave06NoteGsharp = 80
        Octave06NoteA = 81
        Octave06NoteAsharp = 82
        Octave06NoteB = 83
        Octave07NoteC = 84
        Octave07NoteCsharp = 85
        Octave07NoteD = 86
        Octave07NoteDsharp = 87
        Octave07NoteE = 88
        Octave07NoteF = 89
        Octave07NoteFsharp = 90
        Octave07NoteG = 91
        Octave07NoteGsharp = 92
        Octave07NoteA = 93
        Octave07NoteAsharp = 94
        Octave07NoteB = 95
        Octave08NoteC = 96
        Octave08NoteCsharp = 97
        Octave08NoteD = 98
        Octave08NoteDsharp = 99
        Octave08NoteE = 100
        Octave08NoteF = 101
        Octave08NoteFsharp = 102
        Octave08NoteG = 103
        Octave08NoteGsharp = 104
        Octave08NoteA = 105
        Octave08NoteAsharp = 106
        Octave08NoteB = 107
        Octave09NoteC = 108
        Octave09NoteCsharp = 109
        Octave09NoteD = 110
        Octave09NoteDsharp = 111
        Octave09NoteE = 112
        Octave09NoteF = 113
        Octave09NoteFsharp = 114
        Octave09NoteG = 115
        Octave09NoteGsharp = 116
        Octave09NoteA = 117
        Octave09NoteAsharp = 118
        Octave09NoteB = 119
        Octave10NoteC = 120
        Octave10NoteCsharp = 121
        Octave10NoteD = 122
        Octave10NoteDsharp = 123
        Octave10NoteE = 124
        Octave10NoteF = 125
        Octave10NoteFsharp = 126
        Octave10NoteG = 127
    End Enum

    ''' <summary>
    ''' Repeats the values of the Octave06 members of Notes, so each member here plays the same
    ''' pitch as its namesake there.
    ''' </summary>
    Enum BasicOctaveNotes
        Octave06NoteC = 72
        Octave06NoteCsharp = 73
        Octave06NoteD = 74
        Octave06NoteDsharp = 75
        Octave06NoteE = 76
        Octave06NoteF = 77
        Octave06NoteFsharp = 78
        Octave06NoteG = 79
        Octave06NoteGsharp = 80
        Octave06NoteA = 81
        Octave06NoteAsharp = 82
        Octave06NoteB = 83
    End Enum

    ''' <summary>
    ''' Values 0 to 15 are the channel number that the methods add to each status byte. A member can
    ''' be passed wherever ChannelBetween0And15 is expected, because an enum widens to Integer.
    ''' </summary>
    Enum ChannelNumber
        Channel00 = &H0
        Channel01 = &H1
        Channel02 = &H2
        Channel03 = &H3
        Channel04 = &H4
        Channel05 = &H5
        Channel06 = &H6
        Channel07 = &H7
        Channel08 = &H8
        Channel09 = &H9
        Channel10 = &HA
        Channel11 = &HB
        Channel12 = &HC
        Channel13 = &HD
        Channel14 = &HE
        Channel15 = &HF
    End Enum

    '// This is taken from from specs of Midi Output Port
    Enum MusicalInstruments
        ''' <summary>
        ''' Program numbers 0 to 127 for SetMusicalInstrument, in sixteen blocks of eight related
        ''' sounds.
        ''' </summary>
        Acoustic_Grand_Piano = 0
        Bright_Acoustic_Piano = 1
        Electric_Grand_Piano = 2
        Honky_tonk_Piano = 3
        Rhodes_Piano = 4
        Chorus_Piano = 5
        Harpsichord = 6
        Clavinet = 7

        Celesta = 8
        Glockenspiel = 9
        Music_Box = 10
        Vibraphone = 11
        Marimba = 12
        Xylophone = 13
        Tubular_Bells = 14
        Dulcimer = 15

        Hammond_Organ = 16
        Percuss_Organ = 17
        Rock_Organ = 18
        Church_Organ = 19
        Reed_Organ = 20
        Accordion = 21
        Harmonica = 22
        Tango_Accordion = 23

        Acoustic_Guitar_nylon = 24
        Acoustic_Guitar_steel = 25
        Electric_Guitar_jazz = 26
        Electric_Guitar_clean = 27
        Electric_Guitar_muted = 28
        Overdriven_Guitar = 29
        Distortion_Guitar = 30
        Guitar_Harmonics = 31

        Acoustic_Bass = 32
        Electric_Bass_finger = 33
        Electric_Bass_pick = 34
        Fretless_Bass = 35
        Slap_Bass_1 = 36
        Slap_Bass_2 = 37
        Synth_Bass_1 = 38
        Synth_Bass_2 = 39

        Violin = 40
        Viola = 41
        Cello = 42
        Contra_Bass = 43
        Tremolo_Strings = 44
        Pizzicato_Strings = 45
        Orchestral_Harp = 46
        Timpani = 47

        String_Ensemble_1 = 48
        String_Ensemble_2 = 49
        Synth_Strings_1 = 50
        Synth_Strings_2 = 51
        Choir_Aahs = 52
        Voice_Oohs = 53
        Synth_Voice = 54
        Orchestra_Hit = 55

        Trumpet = 56
        Trombone = 57
        Tuba = 58
        Muted_Trumpet = 59
        French_Horn = 60
        Brass_Section = 61
        Synth_Brass_1 = 62
        Synth_Brass_2 = 63

        Soprano_Sax = 64
        Alto_Sax = 65
        Tenor_Sax = 66
        Baritone_Sax = 67
        Oboe = 68
        English_Horn = 69
        Bassoon = 70
        Clarinet = 71

        Piccolo = 72
        Flute = 73
        Recorder = 74
        Pan_Flute = 75
        Bottle_Blow = 76
        Shaku = 77
        Whistle = 78
        Ocarina = 79

        Lead_1_square = 80
        Lead_2_saw_tooth = 81
        Lead_3_calliope_lead = 82
        Lead_4_chiff_lead = 83
        Lead_5_charang = 84
        Lead_6_voice = 85
        Lead_7_fifths = 86
        Lead_8_bass_and_lead = 87

        Pad_1_new_age = 88
        Pad_2_warm = 89
        Pad_3_poly_synth = 90
        Pad_4_choir = 91
        Pad_5_bowed = 92
        Pad_6_metallic = 93
        Pad_7_halo = 94
        Pad_8_sweep = 95

        FX_1_rain = 96
        FX_2_sound_track = 97
        FX_3_crystal = 98
        FX_4_atmosphere = 99
        FX_5_bright = 100
        FX_6_goblins = 101
        FX_7_echoes = 102
        FX_8_sci_fi = 103

        Sitar = 104
        Banjo = 105
        Shamisen = 106
        Koto = 107
        Kalimba = 108
        Bagpipe = 109
        Fiddle = 110
        Shanai = 111

        Tinkle_Bell = 112
        Agogo = 113
        Steel_Drums = 114
        Wood_block = 115
        Taiko_Drum = 116
        Melodic_Tom = 117
        Synth_Drum = 118
        Reverse_Cymbal = 119

        Guitar_Fret_Noise = 120
        Breath_Noise = 121
        Seashore = 122
        Bird_Tweet = 123
        Telephone_Ring = 124
        Helicopter = 125
        Applause = 126
        Gunshot = 127
    End Enum
End Class

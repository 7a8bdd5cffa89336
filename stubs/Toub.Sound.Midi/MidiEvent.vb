' Stands in for the Toub.Sound.Midi library: the MIDI events that Form1 uses. Each event keeps
' its delta time and hands its bytes on to the NAudio.Midi event it wraps.
Public Class MidiEvent

    Friend ReadOnly Inner As NAudio.Midi.MidiEvent

    Public Property DeltaTime As Long

    Friend Sub New(ByVal inner As NAudio.Midi.MidiEvent, ByVal deltaTime As Long)
        Me.Inner = inner
        Me.DeltaTime = deltaTime
    End Sub

End Class

' Marker meta event (FF 06).
Public Class Marker
    Inherits MidiEvent

    Friend Sub New(ByVal inner As NAudio.Midi.TextEvent, ByVal deltaTime As Long)
        MyBase.New(inner, deltaTime)
    End Sub

    Public ReadOnly Property Text As String
        Get
            Return CType(Inner, NAudio.Midi.TextEvent).Text
        End Get
    End Property

End Class

' Set Tempo meta event (FF 51): Value is microseconds per quarter note, in three bytes.
Public Class Tempo
    Inherits MidiEvent

    Public Sub New(ByVal deltaTime As Long, ByVal value As Integer)
        MyBase.New(New NAudio.Midi.TempoEvent(0, 0), deltaTime)
        Me.Value = value
    End Sub

    Public Property Value As Integer
        Get
            Return CType(Inner, NAudio.Midi.TempoEvent).MicrosecondsPerQuarterNote
        End Get
        Set(ByVal value As Integer)
            If value < 0 Or value > &HFFFFFF Then
                Throw New ArgumentOutOfRangeException("value")
            End If
            CType(Inner, NAudio.Midi.TempoEvent).MicrosecondsPerQuarterNote = value
        End Set
    End Property

End Class

' Note on channel message (9n).
Public Class NoteOn
    Inherits MidiEvent

    Friend Sub New(ByVal inner As NAudio.Midi.NoteOnEvent, ByVal deltaTime As Long)
        MyBase.New(inner, deltaTime)
    End Sub

End Class

' End of Track meta event (FF 2F).
Public Class EndOfTrack
    Inherits MidiEvent

    Public Sub New(ByVal deltaTime As Long)
        MyBase.New(New NAudio.Midi.MetaEvent(NAudio.Midi.MetaEventType.EndTrack, 0, 0), deltaTime)
    End Sub

End Class

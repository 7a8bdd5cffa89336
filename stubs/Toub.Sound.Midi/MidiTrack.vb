' Stands in for the Toub.Sound.Midi library: a track, its events in file order.
Public Class MidiTrack

    Public ReadOnly Events As New List(Of MidiEvent)

    Public ReadOnly Property HasEndOfTrack As Boolean
        Get
            Return Events.Count > 0 AndAlso TypeOf Events(Events.Count - 1) Is EndOfTrack
        End Get
    End Property

End Class

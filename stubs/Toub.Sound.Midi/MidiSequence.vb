' Stands in for the Toub.Sound.Midi library: reads a Standard MIDI File through NAudio.Midi and
' writes its tracks back with their events in list order.
Public Class MidiSequence

    Private ReadOnly format As Integer
    Private ReadOnly tracks As New List(Of MidiTrack)
    Public ReadOnly Division As Integer

    Public Sub New(ByVal format As Integer, ByVal division As Integer)
        Me.format = format
        Me.Division = division
    End Sub

    Public Sub AddTrack(ByVal track As MidiTrack)
        tracks.Add(track)
    End Sub

    Public Function GetTracks() As MidiTrack()
        Return tracks.ToArray()
    End Function

    ' Reads the header and the track chunks it counts; whatever follows them is not read.
    Public Shared Function Import(ByVal fileName As String) As MidiSequence
        Dim file As New NAudio.Midi.MidiFile(fileName, False)
        Dim seq As New MidiSequence(file.FileFormat, file.DeltaTicksPerQuarterNote)
        For t As Integer = 0 To file.Tracks - 1
            Dim trk As New MidiTrack()
            Dim time As Long = 0
            For Each e As NAudio.Midi.MidiEvent In file.Events(t)
                Dim delta As Long = e.AbsoluteTime - time
                time = e.AbsoluteTime
                If TypeOf e Is NAudio.Midi.TempoEvent Then
                    trk.Events.Add(New Tempo(delta, CType(e, NAudio.Midi.TempoEvent).MicrosecondsPerQuarterNote))
                ElseIf TypeOf e Is NAudio.Midi.NoteOnEvent Then
                    trk.Events.Add(New NoteOn(e, delta))
                ElseIf NAudio.Midi.MidiEvent.IsEndTrack(e) Then
                    trk.Events.Add(New EndOfTrack(delta))
                ElseIf TypeOf e Is NAudio.Midi.TextEvent AndAlso CType(e, NAudio.Midi.TextEvent).MetaEventType = NAudio.Midi.MetaEventType.Marker Then
                    trk.Events.Add(New Marker(e, delta))
                Else
                    trk.Events.Add(New MidiEvent(e, delta))
                End If
            Next
            seq.AddTrack(trk)
        Next
        Return seq
    End Function

    ' Writes the header, then each track with its events' delta times as they stand.
    Public Sub Save(ByVal fileName As String)
        Dim w As New BinaryWriter(New FileStream(fileName, FileMode.Create))
        w.Write(System.Text.Encoding.ASCII.GetBytes("MThd"))
        w.Write(BigEndian(6, 4))
        w.Write(BigEndian(format, 2))
        w.Write(BigEndian(tracks.Count, 2))
        w.Write(BigEndian(Division, 2))
        For Each trk As MidiTrack In tracks
            Dim body As New MemoryStream()
            Dim bw As New BinaryWriter(body)
            Dim time As Long = 0
            Dim written As Long = 0
            For Each e As MidiEvent In trk.Events
                time += e.DeltaTime
                e.Inner.AbsoluteTime = time
                e.Inner.Export(written, bw)
            Next
            bw.Flush()
            w.Write(System.Text.Encoding.ASCII.GetBytes("MTrk"))
            w.Write(BigEndian(CInt(body.Length), 4))
            w.Write(body.ToArray())
        Next
        w.Close()
    End Sub

    Private Shared Function BigEndian(ByVal value As Integer, ByVal size As Integer) As Byte()
        Dim b(size - 1) As Byte
        For i As Integer = 0 To size - 1
            b(i) = CByte((value >> (8 * (size - 1 - i))) And &HFF)
        Next
        Return b
    End Function

End Class

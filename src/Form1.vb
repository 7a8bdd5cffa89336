' Lets the user load a MIDI-based style file, view and edit one tempo in beats per minute for each
' named style part, and save the result. Opening reads the whole file to keep every byte after the
' first track in extra, imports the first track, and fills the part combos from tempos found after
' part markers. Saving rebuilds the track from seq, putting tempos from the combos after each part
' marker, writes it, and appends extra unchanged. Save depends on seq, div, orgtempos and extra,
' which only a successful open sets. The window size factor is kept in a per-user ini file and
' applied at load.
Imports System.IO
Imports Toub.Sound.Midi
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Public Class Form1

    ''' <summary>
    ''' The order sets the index used for orgtempos and tempos, and each name must match a part
    ''' marker's text exactly to be treated as a style part.
    ''' </summary>
    Public Shared stylepart_names() As String = {"Main A", "Main B", "Main C", "Main D", "Intro A", "Intro B", "Intro C", "Intro D", "Ending A", "Ending B", "Ending C", "Ending D", "Fill In AA", "Fill In BB", "Fill In CC", "Fill In DD", "Fill In BA", "Fill In AB"}
    ''' <summary>
    ''' Holds every byte after the first MIDI track so that save can append it after the rebuilt
    ''' track.
    ''' </summary>
    Dim extra() As Byte
    Dim fname As String
    Public fil As FileInfo
    Dim seq, out_seq As MidiSequence
    Dim trk, out_trk As MidiTrack
    ''' <summary>
    ''' Ticks per quarter note from the opened sequence, reused for the saved sequence so event
    ''' timing is kept.
    ''' </summary>
    Dim div As Integer
    Dim tempo As Integer
    ''' <summary>
    ''' Tempo of each style part in microseconds per quarter note, indexed like stylepart_names, as
    ''' found when the file was opened.
    ''' </summary>
    Dim orgtempos() As Integer
    ''' <summary>
    ''' Current absolute window scale factor, equal to step_f raised to the chosen size level.
    ''' </summary>
    Private f As Single = 1
    ''' <summary>
    ''' Ratio between one size level and the next.
    ''' </summary>
    Private step_f As Single
    ''' <summary>
    ''' Design-time window size, captured at load before any scaling, so that mainScale can scale
    ''' from it rather than from the current size.
    ''' </summary>
    Private me_width As Integer
    Private me_height As Integer
    Private userFileFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\selverix"
    Private userFileName As String
    Private userFile As FileInfo
    Private hp As String = "http://www.stylesoftware.example/yamaha/software/stytempo"
    Private mail As String = "mailto:support@stylesoftware.example"
    Private copyright As String
    Private tech As String = "http://www.stylesoftware.example/yamaha/articles/software_4.htm"

    <STAThread()> _
    Public Shared Sub Main()
        ' Runs the default form instance, so closing or disposing it ends the message loop.
        Application.Run(My.Forms.Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        me_width = Me.Width
        me_height = Me.Height

        Dim h_f As Single
        Dim w_f As Single

        ' The fifth root of the screen-to-window ratio means five size levels reach about the
        ' working area. For example, 1920/800 gives about 1.191 and 1040/600 gives about 1.116,
        ' and the smaller, 1.116, is taken.
        w_f = (Screen.PrimaryScreen.WorkingArea.Width / Me.Width) ^ 0.2
        h_f = (Screen.PrimaryScreen.WorkingArea.Height / Me.Height) ^ 0.2
        If h_f > w_f Then
            step_f = w_f
        Else
            step_f = h_f
        End If
        ' limit size
        If step_f > 1.148 Then
            step_f = 1.148
        End If

        ' prepare files
        Dim uff As New DirectoryInfo(userFileFolder)
        If Not uff.Exists Then
            uff.Create()
        End If
        userFileName = userFileFolder & "\StyleTempoEditorUI.ini"
        userFile = New FileInfo(userFileName)

        ' An ini file under an older name, if present, is moved to the new name so its size
        ' setting is kept.
        Dim userFile_old As New FileInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MusicFinderFileManagerData.ini")
        If userFile_old.Exists Then
            userFile_old.MoveTo(userFileName)
        End If

        Dim size As Integer
        If userFile.Exists Then
            Using sr As New StreamReader(userFileName, True)
                ' Every line is parsed as a size level and only the last one counts; a line that
                ' is not an integer makes CInt throw.
                While sr.Peek() <> -1
                    size = CInt(sr.ReadLine())
                    f = step_f ^ size
                End While
            End Using
            ' Applies the stored level at once, which also rewrites the ini file with that level.
            mainScale(f, size)
        End If

        Dim i As Integer
        ' Item i sits at index i, so a selected index is directly a tempo in beats per minute from
        ' 0 to 240.
        For i = 0 To 240
            ComboBox1.Items.Add(i)
            Combobox2.Items.Add(i)
            ComboBox3.Items.Add(i)
            Combobox4.Items.Add(i)
            ComboBox5.Items.Add(i)
            Combobox6.Items.Add(i)
            Combobox8.Items.Add(i)
            Combobox12.Items.Add(i)
            Combobox14.Items.Add(i)
            Combobox16.Items.Add(i)
            Combobox18.Items.Add(i)
            Combobox20.Items.Add(i)
            Combobox26.Items.Add(i)
            Combobox28.Items.Add(i)
            Combobox30.Items.Add(i)
            Combobox36.Items.Add(i)
            Combobox38.Items.Add(i)
            Combobox40.Items.Add(i)
        Next

        ' for about screen
        Dim ca() As Object = System.Reflection.Assembly.GetExecutingAssembly().GetCustomAttributes(GetType(System.Reflection.AssemblyCopyrightAttribute), False)
        If ca.Length = 0 Then
            copyright = "© " & "Example Author"
            Exit Sub
        End If
        copyright = CType(ca(0), System.Reflection.AssemblyCopyrightAttribute).Copyright

    End Sub


    Private Sub OpenStyleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenStyleToolStripMenuItem.Click
        OpenFileDialog1.Filter = YamahaCommon.validStyleExtensions
        OpenFileDialog1.Title = "Open Style File"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            fname = OpenFileDialog1.FileName
            fil = New FileInfo(fname)
            ' Clearing attributes such as read-only lets the FileStream below open the file, since
            ' FileMode.Open alone asks for read and write access.
            fil.Attributes = FileAttributes.Normal
            Dim styledata(CInt(fil.Length - 1)) As Byte
            Try
                Dim r As New BinaryReader(New FileStream(fname, FileMode.Open))
                Dim t As Int32 = 0
                For t = 0 To styledata.Length - 1
                    styledata(t) = r.ReadByte
                Next
                r.Close()
                ' In a standard MIDI file the first track's length sits in bytes 18 to 21 after
                ' the 14-byte header and 8-byte track header, so the low three bytes plus 22 give
                ' the offset just past the first track. For example, bytes 00 01 02 03 give 65536
                ' + 512 + 3 + 22 = 66073.
                Dim idx As Integer = 65536 * styledata(19) + 256 * styledata(20) + styledata(21) + 22
                Dim extradata(styledata.Length - idx - 1) As Byte
                For g As Integer = idx To styledata.Length - 1
                    extradata(g - idx) = styledata(g)
                Next
                extra = extradata
                seq = MidiSequence.Import(fname)
                div = seq.Division
            Catch
                ' On a read failure, a track length that the file doesn't hold or a failed import,
                ' no style is left to save, and the combos keep their previous values.
                seq = Nothing
                MessageBox.Show("Opening error")
                Exit Sub
            End Try
            ' 500000 microseconds per quarter note is 120 beats per minute, the default when no
            ' Tempo event comes before the first part marker.
            tempo = 500000

            ' Only the first Tempo before any part marker is taken as the whole style's tempo; the
            ' loop stops at the first marker whose text is a part name.
            Dim ti As Boolean = False
            trk = seq.GetTracks()(0)
            For i As Integer = 0 To trk.Events.Count - 1
                Dim e1 As MidiEvent = trk.Events.Item(i)
                If TypeOf e1 Is Tempo Then
                    If Not ti Then
                        Dim t As Tempo = CType(e1, Tempo)
                        tempo = t.Value
                        ti = True
                    End If
                ElseIf TypeOf e1 Is Marker Then
                    Dim m As Marker = CType(e1, Marker)
                    If Array.IndexOf(stylepart_names, m.Text) <> -1 Then
                        Exit For
                    End If
                End If
            Next

            ' Every part starts at the style tempo, so a part without its own Tempo event shows
            ' the same value.
            Dim tempos(stylepart_names.Length) As Integer
            Dim j As Integer
            For j = 0 To stylepart_names.Length - 1
                tempos(j) = tempo
            Next

            ' if style part tempo
            Dim parti As String = ""
            Dim part_tempo_found As Boolean = False
            ' A part marker arms the flag; the next Tempo before any NoteOn becomes that part's
            ' tempo, while other events in between leave the flag set.
            For i As Integer = 0 To trk.Events.Count - 1
                Dim e1 As MidiEvent = trk.Events.Item(i)
                If TypeOf e1 Is Marker Then
                    Dim m As Marker = CType(e1, Marker)
                    If Array.IndexOf(stylepart_names, m.Text) <> -1 Then
                        parti = m.Text
                        part_tempo_found = True
                    End If
                ElseIf part_tempo_found Then
                    If TypeOf e1 Is Tempo Then
                        Dim t As Tempo = CType(e1, Tempo)
                        tempos(Array.IndexOf(stylepart_names, parti)) = t.Value
                        part_tempo_found = False
                    ElseIf TypeOf e1 Is NoteOn Then
                        part_tempo_found = False
                    End If
                End If
            Next
            ' The same array is kept, so orgtempos holds these values until the next successful
            ' open.
            orgtempos = tempos
            ' Converts each tempo to beats per minute for its combo.
            Me.setvalues(tempos)
        End If
    End Sub

    ''' <summary>
    ''' Copies the tempo picked in ComboBox1 to every part combo, giving all parts one tempo.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Combobox2.SelectedIndex = ComboBox1.SelectedIndex
        Combobox4.SelectedIndex = ComboBox1.SelectedIndex
        Combobox6.SelectedIndex = ComboBox1.SelectedIndex
        Combobox8.SelectedIndex = ComboBox1.SelectedIndex
        Combobox30.SelectedIndex = ComboBox1.SelectedIndex
        Combobox28.SelectedIndex = ComboBox1.SelectedIndex
        Combobox26.SelectedIndex = ComboBox1.SelectedIndex
        ComboBox3.SelectedIndex = ComboBox1.SelectedIndex
        Combobox40.SelectedIndex = ComboBox1.SelectedIndex
        Combobox38.SelectedIndex = ComboBox1.SelectedIndex
        Combobox36.SelectedIndex = ComboBox1.SelectedIndex
        ComboBox5.SelectedIndex = ComboBox1.SelectedIndex
        Combobox20.SelectedIndex = ComboBox1.SelectedIndex
        Combobox18.SelectedIndex = ComboBox1.SelectedIndex
        Combobox16.SelectedIndex = ComboBox1.SelectedIndex
        Combobox14.SelectedIndex = ComboBox1.SelectedIndex
        Combobox12.SelectedIndex = ComboBox1.SelectedIndex
    End Sub

    Private Sub setvalues(ByVal tempos() As Integer)
        ' 60000000 divided by microseconds per quarter note gives beats per minute, rounded by
        ' CInt; 500000 selects index 120.
        Combobox2.SelectedIndex = CInt(60000000 / tempos(0))
        Combobox4.SelectedIndex = CInt(60000000 / tempos(1))
        Combobox6.SelectedIndex = CInt(60000000 / tempos(2))
        Combobox8.SelectedIndex = CInt(60000000 / tempos(3))

        Combobox30.SelectedIndex = CInt(60000000 / tempos(4))
        Combobox28.SelectedIndex = CInt(60000000 / tempos(5))
        Combobox26.SelectedIndex = CInt(60000000 / tempos(6))
        ComboBox3.SelectedIndex = CInt(60000000 / tempos(7))

        Combobox40.SelectedIndex = CInt(60000000 / tempos(8))
        Combobox38.SelectedIndex = CInt(60000000 / tempos(9))
        Combobox36.SelectedIndex = CInt(60000000 / tempos(10))
        ComboBox5.SelectedIndex = CInt(60000000 / tempos(11))

        Combobox20.SelectedIndex = CInt(60000000 / tempos(12))
        Combobox18.SelectedIndex = CInt(60000000 / tempos(13))
        Combobox16.SelectedIndex = CInt(60000000 / tempos(14))
        Combobox14.SelectedIndex = CInt(60000000 / tempos(15))
        Combobox12.SelectedIndex = CInt(60000000 / tempos(16))
    End Sub

    Private Sub SaveStyleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveStyleToolStripMenuItem.Click
        ' Nothing is saved until a file has been opened, because seq, orgtempos and extra come
        ' from the open.
        If seq Is Nothing Then Exit Sub
        SaveFileDialog1.Title = "Save Style File"
        SaveFileDialog1.FileName = fname
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            fname = SaveFileDialog1.FileName
            ' Format 0 with a single track holding all rebuilt events.
            out_seq = New MidiSequence(0, div)
            out_trk = New MidiTrack()

            trk = seq.GetTracks()(0)
            Dim parti As String = String.Empty
            Dim part_tempo_found As Boolean = False
            Dim statq As Integer
            For i As Integer = 0 To trk.Events.Count - 1
                Dim e2 As MidiEvent = trk.Events.Item(i)
                If TypeOf e2 Is Marker Then
                    Dim m As Marker = CType(e2, Marker)

                    ' Every marker is copied; a marker that names a style part also gets a new
                    ' Tempo with zero delta time right after it.
                    out_trk.Events.Add(m)
                    parti = m.Text
                    part_tempo_found = Array.IndexOf(stylepart_names, parti) <> -1

                    If part_tempo_found Then
                        Try
                            ' statq is the chosen beats per minute for this part, or the original
                            ' one for a part name with no combo.
                            statq = getStatus(m.Text)
                        Catch
                            MessageBox.Show("Invalid selection. Please correct the selection in " & m.Text)
                            Exit Sub
                        End Try
                        Dim tmp As New Tempo(0, 500000)
                        Try
                            ' A selection of 0 makes the division infinite, and CInt then throws,
                            ' which is caught here and stops the save.
                            tmp.Value = CInt(60000000 / statq)
                        Catch
                            MessageBox.Show("Invalid selection. Please correct the selection in " & m.Text)
                            Exit Sub
                        End Try
                        out_trk.Events.Add(tmp)
                    End If
                Else
                    ' Events pass through unchanged unless they are a Tempo that directly follows
                    ' a part marker. The flag is cleared after every non-marker event, so only the
                    ' event right after a part marker can be replaced.
                    If Not TypeOf e2 Is Tempo Or parti = String.Empty Or Not part_tempo_found Then
                        out_trk.Events.Add(e2)
                    Else
                        ' The picked tempo over the part's original one scales this Tempo.
                        Dim sty_tempo As Double = 60000000 / getStatus(parti) / orgtempos(Array.IndexOf(stylepart_names, parti))
                        Dim t As Tempo = CType(e2, Tempo)
                        ' The replacement keeps the original event's delta time so later event
                        ' timing does not move.
                        Dim tmp As New Tempo(e2.DeltaTime, 500000)
                        Try
                            ' If the product is out of range, the exception is swallowed and the
                            ' inserted Tempo keeps its 500000 value.
                            tmp.Value = CInt(sty_tempo * t.Value)
                        Catch
                        End Try
                        out_trk.Events.Add(tmp)
                    End If
                    ' Any non-marker event ends the window in which a Tempo counts as the part's
                    ' own.
                    part_tempo_found = False
                End If
            Next
            ' The track is closed with an end-of-track event only if the copied events did not
            ' already end with one.
            If Not out_trk.HasEndOfTrack Then
                out_trk.Events.Add(New EndOfTrack(0))
            End If

            ' Add the track to the output sequence
            out_seq.AddTrack(out_trk)
            ' Save the output sequence to a MIDI file
            out_seq.Save(fname)
            ' add extra
            Try
                ' Append mode writes extra directly after the saved MIDI data, so the style's
                ' trailing sections follow the rebuilt first track as in the opened file.
                Dim w As New BinaryWriter(New FileStream(fname, FileMode.Append))
                For lp As Integer = 0 To extra.Length - 1
                    w.Write(extra(lp))
                Next
                w.Close()
                w = Nothing
            Catch
                MessageBox.Show("Saving error")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Returns the beats per minute to use for a part, starting from the original tempo converted
    ''' to beats per minute.
    ''' </summary>
    Public Function getStatus(ByVal part As String) As Integer
        ' Part names without a case keep their original tempo. A combo with nothing selected
        ' returns -1.
        getStatus = CInt(60000000 / orgtempos(Array.IndexOf(stylepart_names, part)))
        Select Case part
            Case "Main A"
                getStatus = Combobox2.SelectedIndex
            Case "Main B"
                getStatus = Combobox4.SelectedIndex
            Case "Main C"
                getStatus = Combobox6.SelectedIndex
            Case "Main D"
                getStatus = Combobox8.SelectedIndex
            Case "Fill In AA"
                getStatus = Combobox20.SelectedIndex
            Case "Fill In BB"
                getStatus = Combobox18.SelectedIndex
            Case "Fill In CC"
                getStatus = Combobox16.SelectedIndex
            Case "Fill In DD"
                getStatus = Combobox14.SelectedIndex
            Case "Fill In BA"
                getStatus = Combobox12.SelectedIndex
            Case "Intro A"
                getStatus = Combobox30.SelectedIndex
            Case "Intro B"
                getStatus = Combobox28.SelectedIndex
            Case "Intro C"
                getStatus = Combobox26.SelectedIndex
            Case "Intro D"
                getStatus = ComboBox3.SelectedIndex
            Case "Ending A"
                getStatus = Combobox40.SelectedIndex
            Case "Ending B"
                getStatus = Combobox38.SelectedIndex
            Case "Ending C"
                getStatus = Combobox36.SelectedIndex
            Case "Ending D"
                getStatus = ComboBox5.SelectedIndex
        End Select
    End Function

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, Button1.Click
        ' Disposing the main form ends Application.Run and so the program.
        Me.Dispose()
    End Sub

    Private Sub OnlineHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start(hp & "/help.htm")
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ' Opens the help file set on HelpProvider1.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub HelpSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSearchToolStripMenuItem.Click
        ' Opens the same help file at its search page with no preset keyword.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Find, "")
    End Sub

    Private Sub TechnicalHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechnicalHelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start(tech)
    End Sub

    Private Sub CheckForNewVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForNewVersionToolStripMenuItem.Click
        ' The running product version is appended after the page anchor.
        System.Diagnostics.Process.Start(hp & "/index.htm#" & System.Windows.Forms.Application.ProductVersion)
    End Sub

    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        ' The dialog receives the current scale factor f.
        Dim r As New Regis(f)
        r.ShowDialog(Me)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim a As New About(System.Windows.Forms.Application.ProductVersion, copyright, mail, hp, f)
        a.ShowDialog(Me)
    End Sub

    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        ' Each size item sets f to step_f raised to its level and passes that level to mainScale,
        ' which saves it to the ini file.
        f = 1
        mainScale(f, 0)
    End Sub

    Private Sub LargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeToolStripMenuItem.Click
        f = 1 * step_f
        mainScale(f, 1)
    End Sub

    Private Sub LargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargerToolStripMenuItem.Click
        f = 1 * step_f * step_f
        mainScale(f, 2)
    End Sub

    Private Sub LargestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargestToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f
        mainScale(f, 3)
    End Sub

    Private Sub EvenLargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvenLargerToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f * step_f
        mainScale(f, 4)
    End Sub

    Private Sub SuperLargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuperLargeToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f * step_f * step_f
        mainScale(f, 5)
    End Sub

    Private Sub mainScale(ByVal f As Single, ByVal sze As Integer)
        ' The level is written before scaling so the ini file holds only the newest level, and the
        ' next load restores it.
        Dim sw As New StreamWriter(userFileName, False)
        sw.Write(sze)
        sw.Close()
        ' Scale multiplies the current size, so the target factor is divided by the current scale.
        ' For example, a design width of 800 shown at 960 with f = 1 gives 800 / 960 ≈ 0.833,
        ' which returns the window to 800.
        Dim f2 As Single = f * me_width / Me.Width
        Dim sz As New System.Drawing.SizeF
        sz.Width = f2
        sz.Height = f2
        Me.Scale(sz)
        Me.ScaleUI(f2)
    End Sub

    Private Sub ScaleUI(ByVal f As Single)
        ' Font sizes of the form's direct child controls are multiplied by the same relative
        ' factor; bold is kept and other styles are dropped.
        For Each ctl As System.Windows.Forms.Control In Controls
            Dim fn As String = ctl.Font.Name
            Dim fs As Single = ctl.Font.Size
            If ctl.Font.Bold Then
                ctl.Font = New Drawing.Font(fn, f * fs, Drawing.FontStyle.Bold)
            Else
                ctl.Font = New Drawing.Font(fn, f * fs)
            End If
        Next
        ' Centers the resized window in the primary screen's working area.
        Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Refresh()
    End Sub

End Class

' Drives Form1 as the program joins it. Under Mono, file dialogs and message boxes are forms in
' Application.OpenForms: a timer answers each one that a click opens.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test runs in a fresh instance, so the constructor rebuilds this folder; it holds the
    ''' style file under test and, through XDG_CONFIG_HOME, the program's settings.
    ''' </summary>
    Private ReadOnly appData As String = Path.Combine(Path.GetTempPath(), "StylePartManager.Tests")
    ''' <summary>
    ''' Form1 keeps its view level here as a bare number, from "0" to "5". The tests write "2" to it
    ''' before a start, and read it back after each View click.
    ''' </summary>
    Private ReadOnly ini As String = Path.Combine(appData, "selverix", "StyleTempoEditorUI.ini")
    Private ReadOnly style As String = Path.Combine(appData, "test.sty")
    ''' <summary>
    ''' The form under test. Start replaces it, and Dispose closes whichever one is last.
    ''' </summary>
    Private frm As Form1

    ' A style: global tempo 120 right after a marker that is not a part; Main A, whose Tempo comes
    ' after a NoteOn and so is not its own; Main B at 80, its Tempo right after its marker; then a
    ' trailing chunk.
    Private ReadOnly original() As Byte = StyleFile(Marker("SFF1"), Hex("00 FF 51 03 07 A1 20 00 F0 05 7E 7F 09 01 F7"),
        Marker("Main A"), Hex("00 90 3C 64 60 80 3C 40 00 FF 51 03 0F 42 40"),
        Marker("Main B"), Hex("10 FF 51 03 0B 71 B0 00 B0 07 64 00 90 3C 64 60 80 3C 40 00 FF 2F 00"))

    ''' <summary>
    ''' Runs before each test, so no saved view level and no earlier save carries over from one test
    ''' to the next.
    ''' </summary>
    Public Sub New()
        ' Mono takes ApplicationData from XDG_CONFIG_HOME.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", appData)
        If Directory.Exists(appData) Then Directory.Delete(appData, True)
        Directory.CreateDirectory(appData)
        File.WriteAllBytes(style, original)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Dispose()
    End Sub

    Private Sub Start()
        ' Only one Form1 stays open. Answer picks the newest open form and skips any Form1, so a
        ' leftover window would not confuse it.
        If frm IsNot Nothing Then frm.Dispose()
        frm = New Form1()
        frm.Show()
        ' Lets the window messages queued by Show be handled before the test reads sizes or
        ' combos.
        Application.DoEvents()
    End Sub

    ' Answers the dialogs that the next click opens, in order; each answer gets the dialog's form.
    Private Shared Function Answer(ByVal ParamArray answers() As Action(Of Form)) As Timer
        ' The answers are used in the order the dialogs appear. A click that opens fewer dialogs
        ' leaves the timer running, which is why Answer returns it so the caller can stop it.
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim answered As New List(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' A modal dialog opened by a click is the newest entry in
                               ' OpenForms.
                               Dim d As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               ' Skips the main form, a dialog that was already answered but is
                               ' still closing, and a dialog not yet shown, so no dialog is
                               ' answered twice.
                               If TypeOf d Is Form1 OrElse answered.Contains(d) OrElse Not d.Visible Then Return
                               answered.Add(d)
                               ' The timer stops as the last answer is taken, so Dequeue never
                               ' runs on an empty queue and later dialogs are left alone.
                               If queue.Count = 1 Then t.Stop()
                               ' Answered after the tick returns, so the timer goes on through a dialog that this answer opens.
                               d.BeginInvoke(queue.Dequeue(), d)
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Clicking the dialog's accept button closes it with its OK result.
    ''' </summary>
    Private Shared ReadOnly Accept As Action(Of Form) = Sub(d) CType(d.AcceptButton, Button).PerformClick()

    Private Sub Open()
        ' Presetting the name means that accepting the open dialog loads the test style.
        frm.OpenFileDialog1.FileName = style
        Answer(Accept)
        ' PerformClick returns only after the modal dialog closes. The timer's ticks run inside
        ' that dialog's message loop.
        frm.OpenStyleToolStripMenuItem.PerformClick()
    End Sub

    ' Opens the dialog of a menu item, presses its OK (accept) button and returns the dialog.
    Private Shared Function OpenAndAccept(ByVal item As ToolStripMenuItem) As Form
        ' Set by the answer while the dialog is open, and read after it has closed.
        Dim dialog As Form = Nothing
        Answer(Sub(d)
                   dialog = d
                   Accept(d)
               End Sub)
        item.PerformClick()
        Return dialog
    End Function

    ' The text of Mono's message box.
    Private Shared Function MessageText(ByVal d As Form) As String
        ' The message box form has no public property for its text, so the text is read from this
        ' private field by reflection.
        Return CStr(d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d))
    End Function

    Private Function PartCombos() As IEnumerable(Of ComboBox)
        ' ComboBox1 is the picker that Set copies into every part. The other 17 combos hold one
        ' part each.
        Return frm.Controls.OfType(Of ComboBox)().Where(Function(c) c IsNot frm.ComboBox1)
    End Function

    Private Shared Function Hex(ByVal s As String) As Byte()
        ' The bytes must be separated by single spaces.
        Return s.Split(" "c).Select(Function(x) Convert.ToByte(x, 16)).ToArray()
    End Function

    Private Shared Function Marker(ByVal name As String) As Byte()
        ' Builds a Marker meta event at delta 0. The length takes one byte, so a name can have at
        ' most 255 characters.
        Return Hex("00 FF 06 " & name.Length.ToString("X2")).Concat(System.Text.Encoding.ASCII.GetBytes(name)).ToArray()
    End Function

    Private Shared Function StyleFile(ByVal ParamArray events()() As Byte) As Byte()
        Dim body() As Byte = events.SelectMany(Function(e) e).ToArray()
        ' The track length's first three bytes are fixed at zero, so the track body must stay
        ' under 256 bytes. The two-byte chunk after the track must survive every save unchanged.
        Return Hex("4D 54 68 64 00 00 00 06 00 00 00 01 01 E0 4D 54 72 6B 00 00 00").Concat({CByte(body.Length)}).Concat(body).Concat(Hex("43 41 53 4D 00 00 00 02 AB CD")).ToArray()
    End Function

    <Fact>
    Public Sub Start_FillsEveryComboWith0To240AndAppliesTheSavedSize()
        Start()
        Assert.True(frm.Visible)
        Assert.Equal(18, frm.Controls.OfType(Of ComboBox)().Count())
        For Each c As ComboBox In frm.Controls.OfType(Of ComboBox)()
            ' Each combo lists the tempos 0 to 240, so a combo's index is its tempo.
            Assert.Equal(Enumerable.Range(0, 241), c.Items.Cast(Of Integer)())
        Next
        Dim width As Integer = frm.Width
        Dim font As Single = frm.Label5.Font.Size

        ' Starting at saved level 2 must make the form wider by more than 5%. The fonts must grow
        ' by the same ratio, checked to one decimal place.
        File.WriteAllText(ini, "2")
        Start()
        Dim ratio As Single = CSng(frm.Width / width)
        Assert.True(ratio > 1.05)
        Assert.Equal(ratio, frm.Label5.Font.Size / font, 1)
    End Sub

    <Fact>
    Public Sub View_ScalesFormAndFontsByStepPerLevelAndWritesTheLevel()
        Start()
        Dim width As Integer = frm.Width
        Dim font As Single = frm.Label5.Font.Size
        frm.LargeToolStripMenuItem.PerformClick()
        ' The growth from one level step. Each level must scale by this step raised to the level's
        ' power; for example, level 3 is about step_f³ times the width at level 0.
        Dim step_f As Double = frm.Width / width
        Assert.True(step_f > 1.02)
        Dim items() As ToolStripMenuItem = {frm.NormalToolStripMenuItem, frm.LargeToolStripMenuItem, frm.LargerToolStripMenuItem,
            frm.LargestToolStripMenuItem, frm.EvenLargerToolStripMenuItem, frm.SuperLargeToolStripMenuItem}
        For level As Integer = 5 To 0 Step -1
            Assert.Equal(Keys.Control Or (Keys.D0 + level), items(level).ShortcutKeys)
            items(level).PerformClick()
            Assert.Equal(level.ToString(), File.ReadAllText(ini))
            Assert.InRange(frm.Width / width / step_f ^ level, 0.98, 1.02)
            Assert.InRange(frm.Label5.Font.Size / font / step_f ^ level, 0.98, 1.02)
        Next
        ' Going back to Normal restores the starting width to within a pixel.
        Assert.InRange(frm.Width, width - 1, width + 1)
    End Sub

    <Fact>
    Public Sub ExitMenuAndExitButton_CloseTheWindowAndEndTheProgram()
        For Each click As Action In {Sub() frm.ExitToolStripMenuItem.PerformClick(), Sub() frm.Button1.PerformClick()}
            ' Shown with Application.Run rather than Start, so that closing it ends the message
            ' loop and Run returns.
            frm = New Form1()
            Dim ticks As Integer = 0
            Dim t As New Timer With {.Interval = 200}
            ' A second tick means the click did not end the program: the loop is ended so the test fails.
            AddHandler t.Tick, Sub()
                                   ticks += 1
                                   ' The first tick performs the click.
                                   If ticks = 1 Then click() Else Application.ExitThread()
                               End Sub
            t.Start()
            Application.Run(frm)
            t.Stop()
            Assert.Equal(1, ticks)
            Assert.True(frm.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub OpenStyle_ShowsEachPartsTempoAndTellsOfAFileThatIsNoStyle()
        Start()
        Open()
        ' Main A shows 120 because its only Tempo follows a NoteOn, so the global 500000 µs (120)
        ' applies. Main B shows its own 750000 µs, which is 80.
        Assert.Equal(120, frm.Combobox2.SelectedIndex)
        Assert.Equal(80, frm.Combobox4.SelectedIndex)
        Assert.All(PartCombos().Except({frm.Combobox4}), Sub(c) Assert.Equal(120, c.SelectedIndex))

        ' Two dialogs answer here: first the open dialog, then the error message box, whose text
        ' is captured.
        File.WriteAllText(style, "not a style")
        Dim message As String = Nothing
        Answer(Accept, Sub(d)
                           message = MessageText(d)
                           Accept(d)
                       End Sub)
        frm.OpenStyleToolStripMenuItem.PerformClick()
        Assert.Equal("Opening error", message)
        ' A failed open leaves the shown tempos as they were.
        Assert.Equal(80, frm.Combobox4.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Set_CopiesAllPartsIntoEveryPartAndEmptyClearsThem()
        Start()
        frm.ComboBox1.SelectedIndex = 100
        frm.Button2.PerformClick()
        Assert.All(PartCombos(), Sub(c) Assert.Equal(100, c.SelectedIndex))
        ' An empty picker clears every part.
        frm.ComboBox1.SelectedIndex = -1
        frm.Button2.PerformClick()
        Assert.All(PartCombos(), Sub(c) Assert.Equal(-1, c.SelectedIndex))
    End Sub

    <Fact>
    Public Sub SaveStyle_PutsThePickedTempoAfterEachPartMarkerAndKeepsTheRest()
        Start()
        Open()
        ' With Set, every part gets 100. Then Main B alone is changed to 90.
        frm.ComboBox1.SelectedIndex = 100
        frm.Button2.PerformClick()
        frm.Combobox4.SelectedIndex = 90
        ' the save dialog, then Mono's question whether to replace the file
        Answer(Accept, Accept)
        frm.SaveStyleToolStripMenuItem.PerformClick()

        ' Main B's own Tempo keeps its delta time and takes the picked tempo too.
        Dim expected() As Byte = StyleFile(Marker("SFF1"), Hex("00 FF 51 03 07 A1 20 00 F0 05 7E 7F 09 01 F7"),
            Marker("Main A"), Hex("00 FF 51 03 09 27 C0"), Hex("00 90 3C 64 60 80 3C 40 00 FF 51 03 0F 42 40"),
            Marker("Main B"), Hex("00 FF 51 03 0A 2C 2B"), Hex("10 FF 51 03 0A 2C 2B 00 B0 07 64 00 90 3C 64 60 80 3C 40 00 FF 2F 00"))
        ' 100 is written as 60000000 / 100 = 600000 µs, which is 09 27 C0. 90 is written as
        ' 666666.67 rounded to 666667, which is 0A 2C 2B. The global tempo, Main A's later 60, and
        ' the trailing chunk stay as they were.
        Assert.Equal(expected, File.ReadAllBytes(style))

        ' On reopening, Main A reads the Tempo now placed right after its marker.
        Start()
        Open()
        Assert.Equal(100, frm.Combobox2.SelectedIndex)
        Assert.Equal(90, frm.Combobox4.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SaveStyle_BeforeAnOpenOrWithAnEmptyOrZeroPartWritesNothing()
        Start()
        ' Before an Open there is no style to save, so no save dialog opens.
        Dim unopened As String = Path.Combine(appData, "unopened.sty")
        Dim pending As Timer = Answer(Sub(d)
                                          ' If a save dialog did open, it would save to unopened,
                                          ' so that file would appear.
                                          CType(GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm.SaveFileDialog1), ComboBox).Text = unopened
                                          Accept(d)
                                      End Sub)
        frm.SaveStyleToolStripMenuItem.PerformClick()
        ' No dialog is expected here, so the timer is stopped before it can answer a later one.
        pending.Stop()
        Assert.False(File.Exists(unopened))

        Open()
        For Each bad As ComboBox In {frm.Combobox2, frm.Combobox4}
            ' Main A is left empty and Main B is set to 0; each is refused on its own pass.
            bad.SelectedIndex = If(bad Is frm.Combobox2, -1, 0)
            Dim message As String = Nothing
            ' Three answers: the save dialog, the question about replacing the file, and then the
            ' error message.
            Answer(Accept, Accept, Sub(d)
                                       message = MessageText(d)
                                       Accept(d)
                                   End Sub)
            frm.SaveStyleToolStripMenuItem.PerformClick()
            Assert.Equal("Invalid selection. Please correct the selection in " & If(bad Is frm.Combobox2, "Main A", "Main B"), message)
            Assert.Equal(original, File.ReadAllBytes(style))
            ' Restored to a valid tempo, so that the next pass has only one bad part.
            bad.SelectedIndex = 120
        Next
    End Sub

    <Fact>
    Public Sub HelpAbout_ShowsWhatForm1PassesAtItsSizeFactor()
        Start()
        ' Taken at Normal size, as the base for the ratios below.
        Dim normal As About = OpenAndAccept(frm.AboutToolStripMenuItem)
        Dim width As Integer = frm.Width
        frm.LargeToolStripMenuItem.PerformClick()
        Dim about As About = OpenAndAccept(frm.AboutToolStripMenuItem)
        Assert.Same(frm, about.Owner)
        Assert.Equal("Version " & Application.ProductVersion, about.Label2.Text)
        Assert.Equal("© Example Author", about.Label3.Text)
        Assert.Equal("mailto:support@stylesoftware.example", about.LinkLabel1.Text)
        Assert.Equal("http://www.stylesoftware.example/yamaha/software/stytempo", about.LinkLabel2.Text)
        ' The dialog's width and font grow by the same factor as Form1's width.
        Assert.InRange(about.Width / normal.Width / (frm.Width / width), 0.98, 1.02)
        Assert.InRange(about.Label2.Font.Size / normal.Label2.Font.Size / (frm.Width / width), 0.98, 1.02)
        ' Accept closes the dialog before OpenAndAccept returns.
        Assert.False(about.Visible)
    End Sub

    <Fact>
    Public Sub HelpRegistration_OpensAtForm1sSizeFactorAndOkCloses()
        Start()
        Dim normal As Regis = OpenAndAccept(frm.RegistrationToolStripMenuItem)
        Dim width As Integer = frm.Width
        frm.LargeToolStripMenuItem.PerformClick()
        Dim regis As Regis = OpenAndAccept(frm.RegistrationToolStripMenuItem)
        ' Also closed by its accept button, and also scaled by Form1's factor.
        Assert.Equal("Registration", regis.Text)
        Assert.InRange(regis.Width / normal.Width / (frm.Width / width), 0.98, 1.02)
        Assert.InRange(regis.Label1.Font.Size / normal.Label1.Font.Size / (frm.Width / width), 0.98, 1.02)
        Assert.False(regis.Visible)
    End Sub

End Class

Imports System.IO
Imports System.Windows.Forms
Imports GSI_Pretvornik
Imports Xunit

' Drives Form1 as the program shows it: controls found by name, buttons clicked, modal windows
' (MsgBox, dialogs, the file dialog) answered by a timer that runs inside their modal loop.
Public Class Form1Tests
    ''' <summary>
    ''' Holds the same default settings instance that Form1 uses, so values written here are what
    ''' the form reads when it starts, and the assertions read what it saved.
    ''' </summary>
    Private ReadOnly Settings As GSI_Pretvornik.My.MySettings = GSI_Pretvornik.My.MySettings.Default

    ''' <summary>
    ''' xUnit creates a new instance for each test, so settings are reset before every test;
    ''' clearing First_Run stops the welcome dialog from blocking tests that don't answer it.
    ''' </summary>
    Public Sub New()
        Settings.Reset()
        Settings.First_Run = False
    End Sub

    ''' <summary>
    ''' Showing the form raises its Load event, so whatever the form sets up on load is in place
    ''' before any control is inspected.
    ''' </summary>
    Private Shared Function NewForm() As Form1
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' The search also looks inside nested containers; an unknown name leaves an empty array, and
    ''' indexing it throws, so the test fails at once.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ' Runs action; the modal window it opens is handed to answer (closed when there is none) and
    ' its title is returned.
    Private Shared Function WithModal(action As Action, Optional answer As Action(Of Form) = Nothing) As String
        ' Stays Nothing if no modal window appears before action returns.
        Dim title As String = Nothing
        ' A Windows Forms timer ticks through the message loop, so it keeps firing inside the
        ' nested loop of a modal window that is blocking action below.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Polls every 100 ms for the first open form with Modal set; until one appears,
                ' each tick does nothing.
                Dim modal As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(w) w.Modal)
                If modal Is Nothing Then Return
                ' Stopping before answering means only one modal window is handled per call; a
                ' second one opened by the answer would wait unanswered.
                timer.Stop()
                title = modal.Text
                If answer Is Nothing Then modal.Close() Else answer(modal)
            End Sub
        timer.Start()
        ' Returns only after the modal window is closed, because showing it blocks here while the
        ' timer answers it.
        action()
        ' Disposing also ends the timer when no modal window ever appeared.
        timer.Dispose()
        Return title
    End Function

    ''' <summary>
    ''' Direction is set before the paths because checking a radio button rewrites OutputFile from
    ''' InputFile, as ConversionType_ChangesOutputExtension shows. The result is the title of the
    ''' box shown afterwards, for example "GSI-16" on success or "Napaka" on failure.
    ''' </summary>
    Private Shared Function Convert(f As Form1, ascii2Gsi As Boolean, input As String, output As String) As String
        Find(Of RadioButton)(f, If(ascii2Gsi, "Ascii2Gsi", "Gsi2Ascii")).Checked = True
        Find(Of TextBox)(f, "InputFile").Text = input
        Find(Of TextBox)(f, "OutputFile").Text = output
        Return WithModal(Sub() Find(Of Button)(f, "doProcess").PerformClick())
    End Function

    ''' <summary>
    ''' GetTempFileName creates an empty file with a unique name, and that file is then overwritten
    ''' with the given text.
    ''' </summary>
    Private Shared Function TempFile(text As String) As String
        Dim name As String = Path.GetTempFileName()
        File.WriteAllText(name, text)
        Return name
    End Function

    <Fact>
    Public Sub Start_RestoresSavedChoicesAndFolder()
        ' False for Conversion_Type is expected to select Ascii2Gsi, and False for GSI_16 to
        ' select Gsi8.
        Settings.Conversion_Type = False
        Settings.GSI_16 = False
        Settings.Default_ASCII_Extension = "koo"
        Settings.Folder = Path.GetTempPath()
        Using f = NewForm()
            Assert.True(Find(Of RadioButton)(f, "Ascii2Gsi").Checked)
            Assert.True(Find(Of RadioButton)(f, "Gsi8").Checked)
            Assert.Equal(1, Find(Of ComboBox)(f, "DefaultExt").SelectedIndex)
            Assert.Equal(Path.GetTempPath(), f.OpenFileDialog1.InitialDirectory)
        End Using
    End Sub

    <Fact>
    Public Sub FirstRun_ShowsDialog1UntilConfirmed()
        ' Dialog1 opens modally while NewForm shows the form, so WithModal clicks its OK button,
        ' and the handler clears First_Run.
        Settings.First_Run = True
        Dim title As String = WithModal(Sub() NewForm().Dispose(), Sub(d) Find(Of Button)(d, "OK_Button").PerformClick())
        Assert.Equal("Dobrodošli", title)
        Assert.False(Settings.First_Run)
    End Sub

    <Fact>
    Public Sub AsciiToGsi_WritesGsi16Records()
        ' The input has a blank line, leading spaces, mixed tabs and spaces, a non-numeric name
        ' and a negative value, and one record is expected per non-empty line.
        Dim input As String = TempFile("1 512345.678 98765.432 301.5" & vbCrLf & vbCrLf & "   A7" & vbTab & "-1.5  98000.1" & vbTab & "300.25" & vbCrLf)
        Using f = NewForm()
            Assert.Equal("GSI-16", Convert(f, True, input, input & ".gsi"))
        End Using
        ' Worked values: 512345.678 becomes 0000000512345678, which is scaled by 1000 and padded
        ' to 16 digits, and -1.5 becomes -0000000000001500.
        Assert.Equal({"*110001+0000000000000001 81...0+0000000512345678 82...0+0000000098765432 83...0+0000000000301500 ",
                      "*110002+00000000000000A7 81...0-0000000000001500 82...0+0000000098000100 83...0+0000000000300250 "},
                     File.ReadAllLines(input & ".gsi"))
    End Sub

    <Fact>
    Public Sub AsciiToGsi_ErrorClosesFilesForTheNextConversion()
        ' Only two coordinates are given, so the conversion is expected to end in the error box.
        Dim input As String = TempFile("1 512345.678 98765.432" & vbCrLf)
        Using f = NewForm()
            Assert.Equal("Napaka", Convert(f, True, input, input & ".gsi"))
            ' The second run succeeds only if the failed run released both files, and the single
            ' output line shows that the file was rewritten, not appended to.
            File.WriteAllText(input, "1 512345.678 98765.432 301.5" & vbCrLf)
            Assert.Equal("GSI-16", Convert(f, True, input, input & ".gsi"))
        End Using
        Assert.Single(File.ReadAllLines(input & ".gsi"))
    End Sub

    <Fact>
    Public Sub GsiToAscii_WritesPointLines()
        Dim input As String = TempFile("*110001+0000000000000001 81...0+0000000512345678 82...0+0000000098765432 83...0+0000000000301500 " & vbCrLf & vbCrLf &
                                       "*110002+00000000000000A7 81...0-0000000000001500 82...0+0000000098000100 83...0+0000000000000000 " & vbCrLf)
        Using f = NewForm()
            ' Writing into a folder that does not exist gives the error box, yet the same form
            ' must still convert afterwards.
            Assert.Equal("Napaka", Convert(f, False, input, Path.Combine(input & ".mapa", "tocke.txt")))
            Assert.Equal("GSI-16", Convert(f, False, input, input & ".txt"))
        End Using
        ' Fields are joined by three spaces with three decimals, so -0000000000001500 reads back
        ' as -1.500.
        Assert.Equal({"1   512345.678   98765.432   301.500", "A7   -1.500   98000.100   0.000"}, File.ReadAllLines(input & ".txt"))
    End Sub

    <Fact>
    Public Sub ConversionType_ChangesOutputExtension()
        Using f = NewForm()
            ' Changing direction swaps the input's extension for .gsi or .txt.
            Find(Of TextBox)(f, "InputFile").Text = "/tmp/tocke.dat"
            Find(Of RadioButton)(f, "Ascii2Gsi").Checked = True
            Assert.Equal("/tmp/tocke.gsi", Find(Of TextBox)(f, "OutputFile").Text)
            Find(Of RadioButton)(f, "Gsi2Ascii").Checked = True
            Assert.Equal("/tmp/tocke.txt", Find(Of TextBox)(f, "OutputFile").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Browse_OpensDialogWithFilterOfConversion()
        Using f = NewForm()
            Dim filter As Integer
            Dim browse As Action = Sub() Find(Of Button)(f, "browseInputFile").PerformClick()
            Dim answer As Action(Of Form) = Sub(d)
                                                ' The index is read while the dialog is open, since
                                                ' it is set just before the dialog is shown.
                                                filter = f.OpenFileDialog1.FilterIndex
                                                d.Close()
                                            End Sub
            Assert.Equal("Izberi vhodno datoteko", WithModal(browse, answer))
            ' With the reset settings filter 4 is expected, while Ascii2Gsi with DefaultExt index
            ' 2 expects filter 3.
            Assert.Equal(4, filter)
            Find(Of RadioButton)(f, "Ascii2Gsi").Checked = True
            Find(Of ComboBox)(f, "DefaultExt").SelectedIndex = 2
            WithModal(browse, answer)
            Assert.Equal(3, filter)
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsVersion()
        Using f = NewForm()
            Dim shown As String = Nothing
            WithModal(Sub() Find(Of Button)(f, "doAbout").PerformClick(),
                      Sub(d)
                          shown = Find(Of Label)(d, "LabelProductName").Text & " " & Find(Of Label)(d, "LabelVersion").Text
                          d.Close()
                      End Sub)
            Assert.Equal("GSI Pretvornik Različica " & GetType(Form1).Assembly.GetName().Version.ToString, shown)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_SavesChoicesAndFolderAndClosesForm()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "meritve")
        Using f = NewForm()
            Find(Of RadioButton)(f, "Ascii2Gsi").Checked = True
            Find(Of ComboBox)(f, "DefaultExt").SelectedIndex = 2
            ' The folder never has to exist, because only the directory part of this file name is
            ' expected in the Folder setting.
            f.OpenFileDialog1.FileName = Path.Combine(folder, "tocke.gsi")
            Find(Of Button)(f, "doExit").PerformClick()
            Assert.True(f.IsDisposed)
        End Using
        ' Ascii2Gsi is saved as False, and DefaultExt index 2 is saved as "toc".
        Assert.False(Settings.Conversion_Type)
        Assert.Equal("toc", Settings.Default_ASCII_Extension)
        Assert.Equal(folder, Settings.Folder)
    End Sub
End Class

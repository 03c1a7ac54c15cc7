' Converts survey point files in either direction between GSI records, built from words such as
' "11", "81", "82" and "83", and plain text lines of point name, easting, northing and height.
' Form1_Load restores the chosen direction, extension and folder from My.Settings, and
' DoExit_Click writes them back. The browse button fills the input path and proposes an output
' path, and the process button runs CreateGSI or CreateAscii according to the checked direction.
' Both conversions read through VB file number 1, write through a StreamWriter, and report the
' number of points in a message box.
Option Explicit On

Imports System
Imports System.IO
Imports System.IO.File
Imports System.Text.RegularExpressions

Public Class Form1
    Private Sub DoExit_Click(sender As Object, e As EventArgs) Handles doExit.Click
        ' Conversion_Type True means GSI to ASCII, matching how Form1_Load sets the two direction
        ' buttons.
        My.Settings.Conversion_Type = Gsi2Ascii.Checked
        My.Settings.GSI_16 = Gsi16.Checked
        My.Settings.Default_ASCII_Extension = DefaultExt.Text
        ' Only saves a folder once a file has been picked. The folder is the path up to the last
        ' directory separator.
        If String.Compare(OpenFileDialog1.FileName, "") > 0 Then
            Dim sFolder As String = OpenFileDialog1.FileName
            Dim iPosition As Integer = sFolder.LastIndexOf(Path.DirectorySeparatorChar)
            My.Settings.Folder = sFolder.Substring(0, iPosition)
        End If
        Me.Close()

    End Sub

    Private Sub DoAbout_Click(sender As Object, e As EventArgs) Handles doAbout.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub BrowseInputFile_Click(sender As Object, e As EventArgs) Handles browseInputFile.Click

        If Gsi2Ascii.Checked Then
            ' FilterIndex counts from 1 while SelectedIndex counts from 0, so in ASCII mode the
            ' filter follows the extension box with an offset of one.
            OpenFileDialog1.FilterIndex = 4
        ElseIf Ascii2Gsi.Checked Then
            OpenFileDialog1.FilterIndex = DefaultExt.SelectedIndex + 1
        End If
        ' The proposed output keeps the input path and swaps the extension, for example
        ' C:\data\pts.gsi with extension txt becomes C:\data\pts.txt.
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            InputFile.Text = OpenFileDialog1.FileName
            If Gsi2Ascii.Checked Then
                OutputFile.Text = System.IO.Path.ChangeExtension(InputFile.Text, DefaultExt.Text)
            ElseIf Ascii2Gsi.Checked Then
                OutputFile.Text = System.IO.Path.ChangeExtension(InputFile.Text, "gsi")
            End If
        End If
    End Sub

    Private Sub DoProcess_Click(sender As Object, e As EventArgs) Handles doProcess.Click
        ' If neither direction is checked, nothing is converted.
        If Gsi2Ascii.Checked Then
            CreateAscii()
        ElseIf Ascii2Gsi.Checked Then
            CreateGSI()
        End If
    End Sub

    Private Sub ShowInputFile_Click(sender As Object, e As EventArgs) Handles showInputFile.Click
        ' Process.Start opens the file with the application associated with its extension, and
        ' only runs when the file exists.
        If System.IO.File.Exists(InputFile.Text) Then
            System.Diagnostics.Process.Start(InputFile.Text)
        End If
    End Sub

    Private Sub ShowOutputFile_Click(sender As Object, e As EventArgs) Handles showOutputFile.Click
        If System.IO.File.Exists(OutputFile.Text) Then
            System.Diagnostics.Process.Start(OutputFile.Text)
        End If
    End Sub

    ''' <summary>
    ''' Blank lines are skipped without advancing the counter, so record numbers run 1, 2, 3 over
    ''' data lines only. For example, the first line "P1 512345.678 98765.432 123.456" is written as
    ''' "*110001+00000000000000P1 81...0+0000000512345678 82...0+0000000098765432
    ''' 83...0+0000000000123456 ".
    ''' </summary>
    Private Sub CreateGSI()
        Dim StevecVrstic As Integer = 0
        Dim nizGSI As String
        Dim nizST As String
        Dim nizY As String
        Dim nizX As String
        Dim nizH As String

        Dim Line As String
        Dim Tokens() As String
        Dim re As Regex
        Dim OutputF As IO.StreamWriter = Nothing
        Try

            FileOpen(1, InputFile.Text, OpenMode.Input)
            OutputF = New IO.StreamWriter(OutputFile.Text, False)

            re = New Regex("\s+")

            ' A line with fewer than four fields makes Tokens(3) out of range, which the general
            ' handler reports. Val reads only a leading number, so a non-numeric field becomes 0.
            Do While Not EOF(1)
                Line = Trim(LineInput(1))
                If Line = "" Then Continue Do
                StevecVrstic = StevecVrstic + 1
                ' The line was trimmed when read, and runs of whitespace become one "$" before
                ' splitting, so tabs, multiple spaces and right-aligned columns all separate fields.
                ' Tokens 0 to 3 are point number, easting, northing and height.
                Tokens = Split(re.Replace(Line, "$"), "$")
                nizGSI = StevecVrstic.ToString
                nizST = Tokens(0)
                ' Metres become whole millimetres with their sign; 512345.678 is written as
                ' +512345678 and -1.5 as -1500.
                nizY = Format(Val(Tokens(1)) * 1000, "+0;-0")
                nizX = Format(Val(Tokens(2)) * 1000, "+0;-0")
                nizH = Format(Val(Tokens(3)) * 1000, "+0;-0")
                nizGSI = "0000".Substring(0, 4 - nizGSI.Length) & nizGSI
                ' Substring throws when a field exceeds 16 characters after its sign, or the counter
                ' exceeds 4 digits after 9999 lines. The general handler then reports the error.
                ' The zeros go between the sign and the digits.
                nizST = "0000000000000000".Substring(0, 16 - nizST.Length) & nizST
                nizY = nizY.Substring(0, 1) & "0000000000000000".Substring(0, 17 - nizY.Length) & nizY.Substring(1)
                nizX = nizX.Substring(0, 1) & "0000000000000000".Substring(0, 17 - nizX.Length) & nizX.Substring(1)
                nizH = nizH.Substring(0, 1) & "0000000000000000".Substring(0, 17 - nizH.Length) & nizH.Substring(1)
                ' Each word is padded to a fixed width, which gives every record the same layout.
                OutputF.WriteLine("*11" & nizGSI & "+" & nizST & " 81...0" & nizY & " 82...0" & nizX & " 83...0" & nizH & " ")
            Loop
            MsgBox("Pretvorjeno " & StevecVrstic.ToString & " točk.", MsgBoxStyle.Information, "GSI-16")
        Catch ex As System.IO.IOException
            MsgBox("Prišlo je do IO napake." & vbCrLf & vbCrLf & "Sporočilo: '" & ex.Message & "'", MsgBoxStyle.Critical, "Napaka")
        Catch ex As System.Exception
            MsgBox("Prišlo je do druge napake." & vbCrLf & vbCrLf & "Sporočilo: '" & ex.Message & "'", MsgBoxStyle.Critical, "Napaka")
        Finally
            ' Both files are closed whether the conversion succeeded or failed.
            FileClose(1)
            If OutputF IsNot Nothing Then
                OutputF.Flush()
                OutputF.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Each word is recognised by its first two characters. Point name, Y, X and H are not reset
    ''' per line, so a line that lacks a word repeats the value from the previous line.
    ''' </summary>
    Private Sub CreateAscii()

        Dim StevecVrstic As Integer = 0
        Dim vrstica As String
        Dim tocka As String
        Dim besedilo As String = ""
        Dim Y As Double
        Dim X As Double
        Dim H As Double

        Dim OutputF As IO.StreamWriter = Nothing
        Try
            FileOpen(1, InputFile.Text, OpenMode.Input)
            OutputF = New IO.StreamWriter(OutputFile.Text, False)

            Do While Not EOF(1)
                vrstica = LineInput(1)
                If Trim(vrstica) = "" Then Continue Do
                StevecVrstic = StevecVrstic + 1

                ' Dropping the leading "*" lets the first word start with its "11" identifier.
                If Mid(vrstica, 1, 1) = "*" Then
                    vrstica = Mid(vrstica, 2, Len(vrstica) - 1)
                End If
                ' Splitting on single spaces leaves empty tokens between repeated spaces, and
                ' these match no Case.
                Dim tokens() As String = Split(vrstica, " ")
                For Each tocka In tokens
                    Select Case Mid(tocka, 1, 2)
                        Case "11"
                            ' The first 7 characters, "11", the four-digit counter and the sign,
                            ' are removed, for example "110001+00000000000000P1" leaves
                            ' "00000000000000P1".
                            tocka = Mid(tocka, 8, Len(tocka) - 7)
                            ' Stripping the zero padding turns "00000000000000P1" into "P1". A
                            ' name made only of zeros becomes empty.
                            besedilo = tocka.TrimStart("0"c)
                        Case "81"
                            ' Removing "81...0" leaves the signed millimetre value.
                            ' "+0000000512345678" divided by 1000 gives 512345.678.
                            tocka = Mid(tocka, 7, Len(tocka) - 6)
                            Y = Val(tocka) / 1000
                        Case "82"
                            tocka = Mid(tocka, 7, Len(tocka) - 6)
                            X = Val(tocka) / 1000
                        Case "83"
                            tocka = Mid(tocka, 7, Len(tocka) - 6)
                            H = Val(tocka) / 1000
                    End Select
                Next tocka
                ' Columns are separated by three spaces and written with three decimals, so
                ' millimetre precision is kept.
                OutputF.WriteLine(besedilo & "   " & Format(Y, "0.000") & "   " & Format(X, "0.000") & "   " & Format(H, "0.000"))

            Loop
            MsgBox("Pretvorjeno " & StevecVrstic.ToString & " točk.", MsgBoxStyle.Information, "GSI-16")
        Catch ex As System.IO.IOException
            MsgBox("Prišlo je do IO napake." & vbCrLf & vbCrLf & "Sporočilo: '" & ex.Message & "'", MsgBoxStyle.Critical, "Napaka")
        Catch ex As System.Exception
            MsgBox("Prišlo je do druge napake." & vbCrLf & vbCrLf & "Sporočilo: '" & ex.Message & "'", MsgBoxStyle.Critical, "Napaka")
        Finally
            ' File number 1 is released here whether the loop finished or failed, so the next
            ' conversion can open it again.
            FileClose(1)
            If OutputF IsNot Nothing Then
                OutputF.Flush()
                OutputF.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Each pair of option buttons is set from one Boolean, so exactly one of each pair starts
    ''' checked.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Gsi2Ascii.Checked = My.Settings.Conversion_Type
        Ascii2Gsi.Checked = Not My.Settings.Conversion_Type
        Gsi16.Checked = My.Settings.GSI_16
        Gsi8.Checked = Not My.Settings.GSI_16
        DefaultExt.Text = My.Settings.Default_ASCII_Extension
        OpenFileDialog1.InitialDirectory = My.Settings.Folder
        If My.Settings.First_Run Then
            Dialog1.ShowDialog()
        End If
    End Sub

    Private Sub Gsi2Ascii_CheckedChanged(sender As Object, e As EventArgs) Handles Gsi2Ascii.CheckedChanged
        ' This repeats the output naming from BrowseInputFile_Click when the direction changes,
        ' but only if the input path contains a dot.
        If InStr(1, InputFile.Text, ".", CompareMethod.Text) > 0 Then
            If Gsi2Ascii.Checked Then
                OutputFile.Text = System.IO.Path.ChangeExtension(InputFile.Text, DefaultExt.Text)
            ElseIf Ascii2Gsi.Checked Then
                OutputFile.Text = System.IO.Path.ChangeExtension(InputFile.Text, "gsi")
            End If
        End If

    End Sub
End Class

''' <summary>
''' Drives the Bootloader screen against the simulated bootloader board. Each test writes .S19
''' images to the temp folder, seeds the recent-file list through Lof10.txt beside the executable,
''' and opens the screen from the main window's btnErase. It then checks the status box and the
''' board's log. Steps are started with PerformClick, which raises Click synchronously, so each
''' step's status lines are already there for the assertion that follows. Passing Nothing as
''' firmware stands for no board connected.
''' </summary>
Public Class BootloaderTests

    ''' <summary>Writes an .S19 file of S1 records of 16 bytes from &amp;H2000, each byte made by fill.</summary>
    Private Shared Function S19(ByVal name As String, ByVal length As Integer, ByVal fill As Func(Of Integer, Integer)) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), name & ".s19")
        Dim lines As New List(Of String)
        ' Records hold up to 16 bytes each: a length of 45 gives records at offsets 0, 16 and 32,
        ' and the last one carries 13 bytes.
        For start As Integer = 0 To length - 1 Step 16
            Dim data As New List(Of Integer)
            For i As Integer = start To Math.Min(length, start + 16) - 1
                ' And &HFF keeps each byte in 0..255, so a fill such as i * 7 wraps, for example
                ' 44 * 7 = 308 becomes 52.
                data.Add(fill(i) And &HFF)
            Next
            Dim address As Integer = &H2000 + start
            ' The count byte covers the two address bytes, the data and the checksum, hence
            ' data.Count + 3; a full record at the start begins 13 20 00.
            Dim record As New List(Of Integer) From {data.Count + 3, address >> 8, address And &HFF}
            record.AddRange(data)
            ' The checksum is the ones' complement of the low byte of the sum of the count,
            ' address and data bytes.
            lines.Add("S1" & String.Concat(record.Select(Function(b) b.ToString("X2"))) & ((Not record.Sum()) And &HFF).ToString("X2"))
        Next
        ' End record for start address 0: 03 + 00 + 00 = 03, whose complement is FC.
        lines.Add("S9030000FC")
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>Opens Bootloader from the main window, with these files in the recent list.</summary>
    Private Shared Function Open(ByVal firmware As String, ParamArray ByVal recent() As String) As Bootloader
        ' Lof10.txt holds the recent list, one path a line; an empty ParamArray leaves the list
        ' empty.
        IO.File.WriteAllLines(IO.Path.Combine(JM60GUIs.My.Application.Info.DirectoryPath, "Lof10.txt"), recent)
        Return Ui.OpenScreen(Of Bootloader)(firmware, Function(main) main.btnErase)
    End Function

    Private Shared Sub SelectRecent(ByVal screen As Bootloader, ByVal path As String)
        ' IndexOf gives -1 for a path not in the list, and that clears the selection.
        screen.comboLastfile.SelectedIndex = screen.comboLastfile.Items.IndexOf(path)
    End Sub

    ''' <summary>The step's last line: its name, the last address it reached, and how it ended.</summary>
    Private Shared Sub AssertEnded(ByVal screen As Bootloader, ByVal stepName As String, ByVal result As String)
        ' Only the last line of the status box is matched: the step name, " ... ", an optional hex
        ' address, a tab, then the result; TrimEnd drops any carriage return left by the split on
        ' line feeds.
        Assert.Matches("^" & stepName & " \.\.\. (0x[0-9A-F]+)?\t" & result & "$", screen.rtextboxStatus.Text.TrimEnd().Split(ChrW(10)).Last().TrimEnd())
    End Sub

    <Fact>
    Public Sub RecentListKeepsTheLastTenNewestFirstAcrossStarts()
        Ui.Run(Sub()
                   ' Twelve files, two more than the list keeps, so the two oldest must fall off.
                   Dim files As List(Of String) = Enumerable.Range(0, 12).Select(Function(i) S19("recent" & i, 16, Function(b) b)).ToList()
                   Dim screen As Bootloader = Open(Nothing, files(0))
                   Ui.Do(Sub()
                             Assert.Equal({files(0)}, screen.comboLastfile.Items.Cast(Of String)())
                             SelectRecent(screen, files(0))
                             Assert.Equal("File Selected: [" & files(0) & "]", screen.rtextboxStatus.Text.Trim())
                             Dim add As Reflection.MethodInfo = GetType(Bootloader).GetMethod("subAgregarALista", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                             For Each file As String In files.Skip(1)
                                 add.Invoke(screen, {file})
                             Next
                             ' After files 1 to 11 are added, the list holds files 11 down to 2,
                             ' newest first: files 0 and 1 have been dropped and ten entries are
                             ' kept.
                             Assert.Equal(Enumerable.Range(2, 10).Reverse().Select(Function(i) files(i)), screen.comboLastfile.Items.Cast(Of String)())
                             ' Adding a path already listed moves it to the front without making a
                             ' second entry.
                             add.Invoke(screen, {files(5)})
                             Dim expected() As String = screen.comboLastfile.Items.Cast(Of String)().ToArray()
                             Assert.Equal(files(5), expected(0))
                             Assert.Single(expected, files(5))
                             screen.Close()
                             ' A fresh Bootloader shows the same order, so the list outlives the
                             ' closed screen.
                             Dim again As New Bootloader()
                             again.Show()
                             Assert.Equal(expected, again.comboLastfile.Items.Cast(Of String)())
                             ' An entry whose file has gone since is not taken.
                             IO.File.Delete(files(5))
                             SelectRecent(again, files(5))
                             Assert.DoesNotContain("File Selected", again.rtextboxStatus.Text)
                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub EraseClearsTheFlashIn512ByteBlocks()
        Ui.Run(Sub()
                   Dim screen As Bootloader = Open("bootloader")
                   Ui.Do(Sub()
                             screen.btnErase.PerformClick()
                             AssertEnded(screen, "Erasing", "Done")
                             Dim blocks() As String = Ui.BoardLog().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.Contains("erase")).ToArray()
                             ' The expected log fits 512-byte blocks ending on 1FF boundaries.
                             ' These are three blocks from 10B0 to 17FF, the first only
                             ' 10B0..11FF, then 1960..19FF, then 113 full blocks from 1A00 to
                             ' FBFF. That makes 118, with 1800..195F never erased.
                             Assert.Equal(118, blocks.Length)
                             Assert.Equal("JM60: erase 10B0..11FF", blocks.First().Trim())
                             Assert.Equal("JM60: erase 1960..19FF", blocks(4).Trim())
                             Assert.Equal("JM60: erase FA00..FBFF", blocks.Last().Trim())
                             Assert.True({screen.picErase_1, screen.picErase_4, screen.picErase_7}.All(Function(led) led.Visible))
                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramThenVerifyComparesTheFlashWithTheFile()
        Ui.Run(Sub()
                   ' The two files differ only in byte 40, at address 2000 + 40 = 2028, so
                   ' verifying against other must find a difference.
                   Dim image As String = S19("image", 45, Function(i) i * 7)
                   Dim other As String = S19("other", 45, Function(i) i * 7 + If(i = 40, 1, 0))
                   Dim screen As Bootloader = Open("bootloader", image, other)
                   Ui.Do(Sub()
                             SelectRecent(screen, image)
                             screen.btnProgram.PerformClick()
                             AssertEnded(screen, "Programming", "Done")
                             ' The 45 bytes go out in 8-byte requests: five at 2000, 2008, 2010,
                             ' 2018 and 2020, then the last 5 at 2028.
                             Assert.Contains("JM60: program 8 bytes at 2000", Ui.BoardLog())
                             Assert.Contains("JM60: program 5 bytes at 2028", Ui.BoardLog())
                             screen.btnVerify.PerformClick()
                             AssertEnded(screen, "Verifying", "Done")
                             SelectRecent(screen, other)
                             screen.btnVerify.PerformClick()
                             AssertEnded(screen, "Verifying", "Error")
                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChecksumMatchesOnlyTheProgrammedFile()
        Ui.Run(Sub()
                   ' Both files have the same length and addresses but different bytes, so only
                   ' the programmed one should match the checksum read from the flash.
                   Dim image As String = S19("sum", 20, Function(i) 255 - i)
                   Dim other As String = S19("sumother", 20, Function(i) 200 - i)
                   Dim screen As Bootloader = Open("bootloader", image, other)
                   Ui.Do(Sub()
                             SelectRecent(screen, image)
                             screen.btnProgram.PerformClick()
                             screen.btnChecksum.PerformClick()
                             AssertEnded(screen, "Checksum", "Done")
                             SelectRecent(screen, other)
                             screen.btnChecksum.PerformClick()
                             ' A checksum mismatch is expected as lowercase "error", unlike the
                             ' "Error" of Verifying.
                             AssertEnded(screen, "Checksum", "error")
                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExecuteRunsTheSelectedStepsAndAutoRunsThemAll()
        Ui.Run(Sub()
                   Dim image As String = S19("execute", 24, Function(i) i)
                   Dim screen As Bootloader = Open("bootloader", image)
                   Ui.Do(Sub()
                             SelectRecent(screen, image)
                             ' The test expects these clicks to leave Erase and Verify out of
                             ' Execute, while Program and Checksum still run.
                             screen.chkBtnErase.PerformClick()
                             screen.chkBtnVerify.PerformClick()
                             screen.btnExecute.PerformClick()
                             Dim status As String = screen.rtextboxStatus.Text
                             Assert.DoesNotContain("Erasing", status)
                             Assert.DoesNotContain("Verifying", status)
                             Assert.Matches("Programming \.\.\. (0x[0-9A-F]+)?\s*Done\s+Checksum \.\.\. (0x[0-9A-F]+)?\s*Done", status)
                             ' The board log is checked as well as the status text: no erase
                             ' request may reach the board.
                             Assert.DoesNotContain("erase", Ui.BoardLog())
                             screen.btnAuto.PerformClick()
                             ' Auto runs every step in order; the blank-check message is expected
                             ' right after the erase result, with no line break before
                             ' Programming.
                             Assert.Matches("Erasing \.\.\. (0x[0-9A-F]+)?\s*Done\s+Blank check is not supporting for the moment\.Programming \.\.\. (0x[0-9A-F]+)?\s*Done\s+Verifying \.\.\. (0x[0-9A-F]+)?\s*Done\s+Checksum \.\.\. (0x[0-9A-F]+)?\s*Done", screen.rtextboxStatus.Text)
                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub BlankCheckIsNotSupported()
        Ui.Run(Sub()
                   Dim screen As Bootloader = Open("bootloader")
                   Ui.Do(Sub()
                             screen.btnBlank.PerformClick()
                             Assert.Equal("Blank check is not supporting for the moment.", screen.rtextboxStatus.Text)
                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub WithoutTheBoardNoStepRuns()
        Ui.Run(Sub()
                   Dim screen As Bootloader = Open(Nothing)
                   Ui.Do(Sub()
                             screen.btnErase.PerformClick()
                             ' With no board, a step stops at once, and this message is the whole
                             ' status text.
                             Assert.Equal("The JM60 is not Connected or is Not in a Bootloader Mode.", screen.rtextboxStatus.Text)
                         End Sub)
               End Sub)
    End Sub
End Class

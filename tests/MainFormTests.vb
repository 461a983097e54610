''' <summary>The main window: start, edition, its fields, its buttons and last_state.xml.</summary>
Public Class MainFormTests

    <Fact>
    Public Sub StartFindsTheAdapterAndFollowsItsPlugging()
        Run(Sub()
                ' Quitting first makes Start run the full start-up and adapter detection again.
                Quit()
                Start(Module4())
                Assert.Equal("SPD PROGRAMMER 2 Ver. 1.0.6", Main.Text)
                Assert.Equal("READY", Main.TbRunState.Text)
                ' Unplugging the adapter must drop the state to NOT READY and disable RUN, and
                ' plugging it back must restore both. WaitFor polls because the change shows up
                ' only after the Plug call returns.
                Plug(Nothing)
                Assert.True(WaitFor(Function() Main.TbRunState.Text = "NOT READY"))
                Assert.False(Main.BtnRun1.Enabled)
                Plug(Module4())
                Assert.True(WaitFor(Function() Main.TbRunState.Text = "READY"))
                Assert.True(Main.BtnRun1.Enabled)
                Assert.Contains("Detected SPD PROGRAMMER device.", Main.RtbDeviceStatus.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ASecondCopyClosesItself()
        ' Starts the built program twice under mono in the temp folder, with SPD_MODULE removed
        ' from its environment. The 3 s pause lets the first copy start up before the second is
        ' launched.
        Dim info As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SPDPGM2.exe") & """") With {
            .UseShellExecute = False, .WorkingDirectory = Path.GetTempPath()}
        info.EnvironmentVariables.Remove("SPD_MODULE")
        Dim first = Diagnostics.Process.Start(info)
        Threading.Thread.Sleep(3000)
        Dim second = Diagnostics.Process.Start(info)
        Try
            ' The second copy must exit on its own within 15 s while the first keeps running. The
            ' Finally block kills whichever process is still alive, so none outlives the test.
            Assert.True(second.WaitForExit(15000))
            Assert.False(first.HasExited)
        Finally
            For Each p In {first, second}
                If Not p.HasExited Then p.Kill()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub WithoutTheLibraryYesLeavesNotReadyAndKeepsWatching()
        ' A copy of the program without the adapter library, started in a domain of its own.
        Dim dir = Path.Combine(Path.GetTempPath(), "spdpgm2-nolib-" & Guid.NewGuid().ToString("N"))
        ' Copies the .dll files and the program into a fresh temp folder. The program then starts
        ' in a new domain whose ApplicationBase is that folder.
        Directory.CreateDirectory(dir)
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll").Concat({Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SPDPGM2.exe")})
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        Dim domain = AppDomain.CreateDomain("nolib", Nothing, New AppDomainSetup With {.ApplicationBase = dir})
        ' The callback runs in the other domain, so its result comes back as one string. It holds
        ' the state text, RUN's Enabled flag and the worker's IsBusy flag, stored with SetData and
        ' read here with GetData.
        domain.DoCallBack(AddressOf StartWithoutTheLibrary)
        Assert.Equal("NOT READY False True", domain.GetData("seen"))
    End Sub

    Private Shared Sub StartWithoutTheLibrary()
        Run(Sub()
                ' Answers the missing-library message with Yes and waits until it appears. Pumping
                ' 1.5 s more lets the window settle, so the recorded string shows NOT READY, RUN
                ' disabled and the background worker still busy.
                Using d As New Dialogs("Yes")
                    Main.Show()
                    Assert.True(WaitFor(Function() d.Saw("ftd2xx.dll Not Found.")))
                End Using
                Pump(1500)
                AppDomain.CurrentDomain.SetData("seen", Main.TbRunState.Text & " " & Main.BtnRun1.Enabled & " " & Main.BackgroundWorker1.IsBusy)
            End Sub)
    End Sub

    <Fact>
    Public Sub PassFallsBackToReadyAfterElevenTicks()
        Run(Sub()
                Start(Module4())
                ' After a READ passes, the state must return to READY by itself; the 14 s wait
                ' allows for the eleven ticks named in the test.
                Assert.Equal("PASS", RunSteps(Main.CbRead1))
                Assert.True(WaitFor(Function() Main.TbRunState.Text = "READY", 14000))
            End Sub)
    End Sub

    <Fact>
    Public Sub WithoutAKeyTheOcEditionGreysTheFactoryFields()
        Run(Sub()
                Start(Module4())
                ' In edition 1 with no key, the counter, serial, increment, year and week boxes
                ' are read-only, while the part number box stays editable.
                Assert.Equal(1, Main.edition)
                For Each tb In {Main.TbCounter1, Main.TbSerialNo, Main.TbIncrement, Main.TbYearCode, Main.TbWeekCode}
                    Assert.True(tb.ReadOnly, tb.Name)
                Next
                Assert.False(Main.TbPartNo.ReadOnly)
            End Sub)
    End Sub

    <Fact>
    Public Sub CounterAndSerialButtonsAnswerWithTheEditionMessage()
        Run(Sub()
                Start(Module4())
                Main.TbCounter1.Text = "5"
                Main.TbSerialNo.Text = "0000000A"
                ' Each counter or serial button must show the edition message, which is answered
                ' with OK. Said is cleared between buttons so each click is checked against its
                ' own message. Neither box may change.
                Using d As New Dialogs("OK")
                    For Each b In {Main.BtnPlus, Main.BtnMinus, Main.BtnReset, Main.BtnPlus1, Main.BtnMinus1, Main.BtnReset1}
                        b.PerformClick()
                        Assert.True(WaitFor(Function() d.Said.Count > 0), b.Name)
                        Assert.True(d.Saw("This functionality is for only Professinal Edition."), b.Name)
                        d.Said.Clear()
                    Next
                End Using
                Assert.Equal("5", Main.TbCounter1.Text)
                Assert.Equal("0000000A", Main.TbSerialNo.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FieldsEditTheBufferAndTheCrcsFollow()
        Run(Sub()
                ' Zeroing bytes 126 and 127 before starting shows that READ brings back the
                ' image's own values there. The summary tab shows that CRC followed by /0000.
                Dim image = Module4()
                image(126) = 0
                image(127) = 0
                Start(image)
                RunSteps(Main.CbRead1)
                Assert.Equal(Hex(Module4().Skip(126).Take(2)), Main.HexSpdBuffer(126) & " " & Main.HexSpdBuffer(127))
                Assert.Equal("DDR4-2400 17-17-17-39 8GB 1Rx8 UDIMM CRC:" & Hex(Module4().Skip(126).Take(2)).Replace(" ", "") & "/0000", Main.TabCmd1.Text)

                ' Field edits land in consecutive buffer bytes from 323: year 21, week 07, serial
                ' 12 34 56 78, then the part number "AB" as 41 42 padded with zeros.
                Main.TbSerialNo.Text = "12345678"
                Main.TbYearCode.Text = "21"
                Main.TbWeekCode.Text = "07"
                Main.TbPartNo.Text = "AB"
                Assert.Equal("21 07 12 34 56 78 41 42 00 00", String.Join(" ", Main.HexSpdBuffer.Skip(323).Take(10)))
                ' After byte 18 is changed in HexSpdTmp, the next field edit recalculates the
                ' data: the bytes at 126 and 127 change and the summary speed becomes DDR4-1655.
                Main.HexSpdTmp(18) = "0A"
                Main.TbPartNo.Text = "ABC"
                Assert.NotEqual(Hex(Module4().Skip(126).Take(2)), Main.HexSpdBuffer(126) & " " & Main.HexSpdBuffer(127))
                Assert.StartsWith("DDR4-1655 ", Main.TabCmd1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FieldsResetPastedTextAndPadWhenLeft()
        Run(Sub()
                Start(Module4())
                ' Non-hex text pasted into the serial or year box resets the box to zeros. Typing
                ' "1f" and leaving the box pads and uppercases it to 0000001F, which is stored in
                ' bytes 325 to 328.
                Main.TbSerialNo.Text = "12G4"
                Assert.Equal("00000000", Main.TbSerialNo.Text)
                Main.TbYearCode.Text = "x"
                Assert.Equal("00", Main.TbYearCode.Text)
                Type(Main.TbSerialNo, "1f", Main.TbPartNo)
                Assert.Equal("0000001F", Main.TbSerialNo.Text)
                Assert.Equal("00 00 00 1F", String.Join(" ", Main.HexSpdBuffer.Skip(325).Take(4)))
                Type(Main.TbWeekCode, "7", Main.TbPartNo)
                Assert.Equal("07", Main.HexSpdBuffer(324))
                ' A control character in the part number is dropped, so "A", character 7 and "B"
                ' are stored as 41 42 00.
                Main.TbPartNo.Text = "A" & ChrW(7) & "B"
                Assert.Equal("41 42 00", String.Join(" ", Main.HexSpdBuffer.Skip(329).Take(3)))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadOrRpsGreysTheOtherStepsAndNothingCheckedAsksForOne()
        Run(Sub()
                Start(Module4())
                ' Ticking READ greys WRITE, RPS and SWP, and ticking RPS greys READ and VERIFY.
                ' Unticking restores them, as checked here on READ and CWP.
                Click(Main.CbRead1)
                Assert.False(Main.CbWrite1.Enabled Or Main.CbRps1.Enabled Or Main.CbSwp1.Enabled)
                Click(Main.CbRead1)
                Click(Main.CbRps1)
                Assert.False(Main.CbRead1.Enabled Or Main.CbVerify1.Enabled)
                Click(Main.CbRps1)
                Assert.True(Main.CbRead1.Enabled And Main.CbCwp1.Enabled)
                ' With no step ticked, RUN asks for a command and the state stays READY.
                Using d As New Dialogs("OK")
                    Assert.Equal("READY", RunSteps())
                    Assert.True(d.Saw("Please select the commands you need."))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub LastStateIsWrittenOnCloseAndRestoredAtStart()
        Run(Sub()
                Start(Module4())
                ' After last_state.xml is deleted, the file must exist again once Start returns,
                ' holding a counter of 0.
                Quit()
                File.Delete("last_state.xml")
                Start(Module4())
                Assert.Contains("<COUNTER>0</COUNTER>", File.ReadAllText("last_state.xml"))
                Click(Main.CbWrite1)
                Click(Main.CbVerify1)
                Main.TbCounter1.Text = "42"
                Main.TbIncrement.Text = "3"
                Main.CbVerifyMask.Checked = False
                Main.SwpRange = "0110"
                ' The ticked steps, counter, increment, verify mask and SwpRange set before Quit
                ' must all come back after the next Start, and the write mask must stay ticked.
                Quit()
                Start(Module4())
                Assert.True(Main.CbWrite1.Checked And Main.CbVerify1.Checked)
                Assert.False(Main.CbRead1.Checked Or Main.CbSwp1.Checked)
                Assert.Equal("42", Main.TbCounter1.Text)
                Assert.Equal("3", Main.TbIncrement.Text)
                Assert.False(Main.CbVerifyMask.Checked)
                Assert.True(Main.CbWriteMask.Checked)
                Assert.Equal("0110", Main.SwpRange)
            End Sub)
    End Sub

    <Fact>
    Public Sub LastStateKeepsDefaultsForBadOrMissingElements()
        Run(Sub()
                Start(Module4())
                Quit()
                ' Every element here is unreadable for its field: "x", "abc", "no" and a two-digit
                ' range. Each field must keep the value asserted below, with the range at 1111,
                ' and the missing INCREMENT stays at 0.
                File.WriteAllText("last_state.xml", "<root><READ>x</READ><COUNTER>abc</COUNTER><VERIFYMASK>no</VERIFYMASK><SWP_RANGE>12</SWP_RANGE></root>")
                Start(Module4())
                Assert.False(Main.CbRead1.Checked)
                Assert.Equal("0", Main.TbCounter1.Text)
                Assert.Equal("0", Main.TbIncrement.Text)
                Assert.False(Main.CbVerifyMask.Checked)
                Assert.True(Main.CbWriteMask.Checked)
                Assert.Equal("1111", Main.SwpRange)
            End Sub)
    End Sub
End Class

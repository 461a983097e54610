''' <summary>The steps that talk to the module through the adapter, run with RUN as the user does.</summary>
Public Class OperateSpdTests

    ''' <summary>
    ''' Runs SWP by itself with the given four-character range, then unticks SWP so later RunSteps
    ''' calls do not repeat it. Returns the state text the step ended with.
    ''' </summary>
    Private Shared Function Protect(range As String) As String
        Main.SwpRange = range
        Dim state = RunSteps(Main.CbSwp1)
        Click(Main.CbSwp1)
        Return state
    End Function

    ''' <summary>
    ''' Reads the module image straight from its file, to compare with what a step left on the
    ''' module.
    ''' </summary>
    Private Shared Function OnModule() As String
        Return Hex(File.ReadAllBytes(ModulePath))
    End Function

    <Fact>
    Public Sub ReadPutsTheModuleInTheBuffer()
        Run(Sub()
                Start(Module4())
                ' READ copies the module into the buffer and refreshes the serial, year, week,
                ' part number, manufacturer ID and summary fields, but leaves the counter at 7.
                Main.TbCounter1.Text = "7"
                Assert.Equal("PASS", RunSteps(Main.CbRead1))
                Assert.Equal(Hex(Module4()), Buffer())
                Assert.Equal("00000001", Main.TbSerialNo.Text)
                Assert.Equal("26", Main.TbYearCode.Text)
                Assert.Equal("50", Main.TbWeekCode.Text)
                Assert.Equal("DDR4-2400-8G-SAMPLE", Main.TbPartNo.Text)
                Assert.Equal("0000", Main.TbManufacturersId.Text)
                Assert.StartsWith("DDR4-2400 17-17-17-39 8GB 1Rx8 UDIMM CRC:", Main.TabCmd1.Text)
                Assert.EndsWith("[READ] Reading finished.", Main.RtbDeviceStatus.Text)
                Assert.Equal("7", Main.TbCounter1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadFailsWhenNoModuleAnswers()
        Run(Sub()
                Start(Module4())
                ' With a 100-byte image plugged, READ must fail with the not-detected message and
                ' leave the buffer untouched.
                Plug(New Byte(99) {})
                Dim before = Buffer()
                Assert.Equal("FAIL", RunSteps(Main.CbRead1))
                Assert.EndsWith("Not detected memory module or EEPROM.", Main.RtbDeviceStatus.Text)
                Assert.Equal(before, Buffer())
            End Sub)
    End Sub

    <Fact>
    Public Sub WriteCopiesTheBufferAndAdvancesSerialAndCounter()
        Run(Sub()
                Start(Module4())
                ' READ runs once and is then unticked, so the WRITE runs below write the edited
                ' buffer by themselves.
                RunSteps(Main.CbRead1)
                Click(Main.CbRead1)
                Main.TbPartNo.Text = "NEW PART"
                ' With the mask off, an increment of 2 and a counter of 7, WRITE copies the buffer
                ' exactly. It moves the serial from 00000001 to 00000003 and the counter from 7 to
                ' 8.
                Main.CbWriteMask.Checked = False
                Main.TbIncrement.Text = "2"
                Main.TbCounter1.Text = "7"
                Dim written = Buffer()
                Assert.Equal("PASS", RunSteps(Main.CbWrite1))
                Assert.Equal(written, OnModule())
                Assert.Equal("00000003", Main.TbSerialNo.Text)
                Assert.Equal("8", Main.TbCounter1.Text)
                Assert.EndsWith("[WRITE] Writing finished.", Main.RtbDeviceStatus.Text)
                ' An empty counter is treated as 0, so the next passing WRITE leaves it at 1.
                Main.TbCounter1.Text = ""
                Assert.Equal("PASS", RunSteps(Main.CbWrite1))
                Assert.Equal("1", Main.TbCounter1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub WriteMaskKeepsTheModulesOwnDateAndSerial()
        Run(Sub()
                Start(Module4())
                Main.TbSerialNo.Text = "ABCDEF01"
                Main.TbYearCode.Text = "11"
                Main.TbPartNo.Text = "MASKED"
                ' With the write mask on, bytes 323 to 328 on the module keep their original
                ' values even though the year and serial fields were changed. The part number from
                ' byte 329 is still written, as 4D 41 53 4B 45 44.
                Main.CbWriteMask.Checked = True
                Main.TbIncrement.Text = "1"
                RunSteps(Main.CbWrite1)
                Dim now = File.ReadAllBytes(ModulePath)
                Assert.Equal(Hex(Module4().Skip(323).Take(6)), Hex(now.Skip(323).Take(6)))
                Assert.Equal("4D 41 53 4B 45 44", Hex(now.Skip(329).Take(6)))
            End Sub)
    End Sub

    <Fact>
    Public Sub SerialPastFfffffffStaysAndSaysSo()
        Run(Sub()
                Start(Module4())
                ' At FFFFFFFF the serial cannot be incremented further, so WRITE still passes but
                ' shows a message and leaves the serial unchanged.
                Main.TbSerialNo.Text = "FFFFFFFF"
                Main.TbIncrement.Text = "1"
                Using d As New Dialogs("OK")
                    Assert.Equal("PASS", RunSteps(Main.CbWrite1))
                    Assert.True(d.Saw("No more incrementation, because Serial No. exceeds FFFFFFFF."))
                End Using
                Assert.Equal("FFFFFFFF", Main.TbSerialNo.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub WriteRefusesAFullyProtectedModuleAndSkipsProtectedBlocks()
        Run(Sub()
                Start(Module4())
                ' The buffer is edited before protecting so a partial write has something new to
                ' write: byte 5 becomes FF and later bytes differ too.
                Main.CbWriteMask.Checked = False
                Main.TbPartNo.Text = "OTHER"
                Main.HexSpdTmp(5) = "FF"
                Main.TbYearCode.Text = "33"
                ' With all four ranges protected, WRITE fails with a message and the module file
                ' stays as it was. WRITE is then unticked so Protect's SWP runs by itself.
                Assert.Equal("PASS", Protect("1111"))
                Using d As New Dialogs("OK")
                    Assert.Equal("FAIL", RunSteps(Main.CbWrite1))
                    Assert.True(d.Saw("[WRITE] Writting failuer because writing is protected."))
                End Using
                Assert.Equal(Hex(Module4()), OnModule())
                Click(Main.CbWrite1)

                ' Range 1110 leaves part of the module writable. Byte 5 takes the new FF while
                ' everything from byte 256 on stays unchanged, and the log notes the partial
                ' protection.
                Protect("1110")
                Assert.Equal("PASS", RunSteps(Main.CbWrite1))
                Assert.Contains("[WRITE] Write protection is available in some range.", Main.RtbDeviceStatus.Text)
                Dim now = File.ReadAllBytes(ModulePath)
                Assert.Equal("FF", now(5).ToString("X2"))
                Assert.Equal(Hex(Module4().Skip(256)), Hex(now.Skip(256)))
            End Sub)
    End Sub

    <Fact>
    Public Sub VerifyPassesOnEqualDataAndFailsOnDifferent()
        Run(Sub()
                Start(Module4())
                RunSteps(Main.CbRead1)
                Click(Main.CbRead1)
                ' With the verify mask off and the counter at 0, an identical module passes and
                ' raises the counter to 1. After the part number changes, VERIFY fails and the
                ' difference dialog is answered No. The counter then stays at 1.
                Main.CbVerifyMask.Checked = False
                Main.TbCounter1.Text = "0"
                Assert.Equal("PASS", RunSteps(Main.CbVerify1))
                Assert.EndsWith("[VERIFY] Verification finished。No difference of SPD DATA found.", Main.RtbDeviceStatus.Text)
                Assert.Equal("1", Main.TbCounter1.Text)
                Main.TbPartNo.Text = "CHANGED"
                Using d As New Dialogs("No")
                    Assert.Equal("FAIL", RunSteps(Main.CbVerify1))
                    Assert.True(d.Saw("Verify result has any difference."))
                End Using
                Assert.EndsWith("[VERIFY] Verification finished. SPD DATA difference exist.", Main.RtbDeviceStatus.Text)
                Assert.Equal("1", Main.TbCounter1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub VerifyMaskIgnoresDateAndSerial()
        Run(Sub()
                Start(Module4())
                RunSteps(Main.CbRead1)
                Click(Main.CbRead1)
                ' VERIFY ignores the changed serial and week code while its mask is ticked, and
                ' fails on them once the mask is off.
                Main.TbSerialNo.Text = "00000099"
                Main.TbWeekCode.Text = "01"
                Main.CbVerifyMask.Checked = True
                Assert.Equal("PASS", RunSteps(Main.CbVerify1))
                Main.CbVerifyMask.Checked = False
                Using d As New Dialogs("No")
                    Assert.Equal("FAIL", RunSteps(Main.CbVerify1))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub SwpProtectsTheRangeChosenInItsDialog()
        Run(Sub()
                Start(Module4())
                Main.SwpRange = "0000"
                ' The dialog hook ticks ranges 0 and 2 and answers OK, which stores 0101. The
                ' string reads from range 3 down to range 0.
                Using d As New Dialogs(Function(f)
                                           Dim pr = CType(f, SPDPGM2.ProtectRange)
                                           pr.CbRange0.Checked = True
                                           pr.CbRange2.Checked = True
                                           Return "OK"
                                       End Function)
                    Click(Main.LblSwpRange)
                End Using
                Assert.Equal("0101", Main.SwpRange)
                Assert.Equal("PASS", RunSteps(Main.CbSwp1))
                Assert.EndsWith("[SWP] Succeeded to set write protect.", Main.RtbDeviceStatus.Text)
                Click(Main.CbSwp1)
                ' An RPS run after SWP must read back the same 0101 into RpsRange.
                Using d As New Dialogs("OK")
                    RunSteps(Main.CbRps1)
                End Using
                Assert.Equal("0101", Main.RpsRange)
            End Sub)
    End Sub

    <Fact>
    Public Sub RpsShowsTheProtectedBlocksUnchangeably()
        Run(Sub()
                Start(Module4())
                Protect("1001")
                Main.TbCounter1.Text = "0"
                Dim shown As String = ""
                ' Clicks on ranges 1 and 3 in the status dialog must not change its boxes. The
                ' boxes are read from range 3 down to range 0, so 1001 matches the range SWP set.
                Using d As New Dialogs(Function(f)
                                           Dim cp = CType(f, SPDPGM2.CurrentProtect)
                                           Click(cp.CbRange1)
                                           Click(cp.CbRange3)
                                           shown = String.Join("", {cp.CbRange3, cp.CbRange2, cp.CbRange1, cp.CbRange0}.Select(Function(c) If(c.Checked, "1", "0")))
                                           Return "OK"
                                       End Function)
                    Assert.Equal("PASS", RunSteps(Main.CbRps1))
                End Using
                Assert.Equal("1001", shown)
                Assert.EndsWith("[RPS] Write protection is available in some range.", Main.RtbDeviceStatus.Text)
                ' RPS leaves the counter at 0.
                Assert.Equal("0", Main.TbCounter1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CwpClearsEveryProtection()
        Run(Sub()
                Start(Module4())
                ' After full protection, CWP passes, and a later RPS reports no protection and
                ' reads back 0000.
                Protect("1111")
                Assert.Equal("PASS", RunSteps(Main.CbCwp1))
                Assert.EndsWith("[CWP] Succedded to clear write protect.", Main.RtbDeviceStatus.Text)
                Click(Main.CbCwp1)
                Using d As New Dialogs("OK")
                    RunSteps(Main.CbRps1)
                    Assert.EndsWith("[RPS] Write protection is not available.", Main.RtbDeviceStatus.Text)
                End Using
                Assert.Equal("0000", Main.RpsRange)
            End Sub)
    End Sub

    <Fact>
    Public Sub StepsFailWithoutAModule()
        Run(Sub()
                Start(Module4())
                ' With a one-byte image, every step listed fails. Each box is unticked after its
                ' run, so every run starts with a single step ticked.
                Plug(New Byte(0) {})
                For Each cb In {Main.CbCwp1, Main.CbWrite1, Main.CbVerify1, Main.CbSwp1, Main.CbRps1}
                    Using d As New Dialogs("OK")
                        Assert.Equal("FAIL", RunSteps(cb))
                    End Using
                    Click(cb)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub CommandSetRunsEveryLineAndMarksIt()
        Run(Sub()
                Start(Module4())
                Quit()
                ' None of these lines uses the "READ:" form: one is lowercase and one has no
                ' colon. RUN must still leave the main window shown.
                File.WriteAllLines("command_set.txt", {"read:1", "READ=1"})
                Try
                    Start(Module4())
                Finally
                    ' Deleting the file right after Start keeps it out of every later start, even
                    ' if Start throws.
                    File.Delete("command_set.txt")
                End Try
                RunSteps()
                Assert.True(Main.Visible)
                Quit()
                ' Of the second set, only the READ, RPS, VERIFY and CWP lines are listed, each
                ' with its label. BOGUS, WRITE and the line without a colon are not listed.
                File.WriteAllLines("command_set.txt", {"READ:1", "RPS:2", "BOGUS:1", "WRITE:3", "VERIFY:1", "CWP:0", "no colon"})
                Try
                    Start(Module4())
                Finally
                    File.Delete("command_set.txt")
                End Try
                Assert.Equal("READ/Can read SPD:" & vbLf & "RPS/Is not protected:" & vbLf & "VERIFY/Not find any differece:" & vbLf & "CWP/Cannot Clear write protect:", Main.RtbExtCmdSet.Text.Replace(vbCr, ""))
                Using d As New Dialogs("OK")
                    ' RUN marks each listed line PASS or FAIL. Here CWP is the failing line and
                    ' the run as a whole reports FAIL.
                    Assert.Equal("FAIL", RunSteps())
                End Using
                Assert.Equal("READ/Can read SPD:PASS" & vbLf & "RPS/Is not protected:PASS" & vbLf & "VERIFY/Not find any differece:PASS" & vbLf & "CWP/Cannot Clear write protect:FAIL", Main.RtbExtCmdSet.Text.Replace(vbCr, ""))
                Using d As New Dialogs("OK")
                    ' The switch back to normal mode is confirmed with OK. Afterwards, RUN with
                    ' nothing ticked asks for commands again.
                    Click(Main.LinkBackToNormal)
                End Using
                Assert.EndsWith("Switched to normal mode.", Main.RtbDeviceStatus.Text)
                Using d As New Dialogs("OK")
                    Assert.Equal("READY", RunSteps())
                    Assert.True(d.Saw("Please select the commands you need."))
                End Using
            End Sub)
    End Sub
End Class

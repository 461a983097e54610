''' <summary>The EASY window: main profile, XMP profiles and their advanced timings.</summary>
Public Class SubOcTests

    ''' <summary>
    ''' Reads the buffer's hex text at each given offset and joins the values with single spaces,
    ''' the same form Hex produces, so one assert can check several offsets at once.
    ''' </summary>
    Private Shared Function Bytes(ParamArray n As Integer()) As String
        Return String.Join(" ", n.Select(Function(i) Main.HexSpdBuffer(i)))
    End Function

    ''' <summary>
    ''' Starts the program with the Module4 image and runs a READ first, so the buffer holds that
    ''' image before BtnEasy opens the window. It waits up to WaitFor's default of five seconds for
    ''' the window to show. It must run inside Run, and every caller closes the window in a Finally
    ''' block.
    ''' </summary>
    Friend Shared Function OpenEasy() As SPDPGM2.SubOc
        Start(Module4())
        RunSteps(Main.CbRead1)
        Main.BtnEasy.PerformClick()
        Assert.True(WaitFor(Function() Main.SubOc.Visible))
        Return Main.SubOc
    End Function

    <Fact>
    Public Sub EasyEditsWriteTheirBytesAndEmptyBoxesComeBack()
        Run(Sub()
                Dim oc = OpenEasy()
                Try
                    ' These first values come from the Module4 bytes that READ loaded.
                    Assert.Equal("2400", oc.TbFreq0.Text)
                    Assert.Equal("17", oc.TbTaa0.Text)
                    Click(oc.LblAdvanced)
                    ' Type moves focus to the next box so Validating runs, and the bytes written
                    ' are checked only after that.
                    Type(oc.TbTwtrs0, "40", oc.TbTwtrl0)
                    Assert.Equal("01 0B", Bytes(43, 44))
                    Type(oc.TbTwtrl0, "3", oc.TbTwr0)
                    Assert.Equal("01 14", Bytes(43, 45))
                    Type(oc.TbFreq0, "3200", oc.TbTaa0)
                    Assert.Equal("05 00", Bytes(18, 125))
                    Assert.Equal("DDR4-3200 ", Main.TabCmd1.Text.Substring(0, 10))
                    Type(oc.TbTaa0, "22", oc.TbTrcd0)
                    Assert.Equal("6E 00", Bytes(24, 123))
                    ' Offset 27 is written by both tRAS and tRC. Typing tRC below changes 27
                    ' together with 29 and 120.
                    Type(oc.TbTras0, "56", oc.TbTrcd0)
                    Assert.Equal("11 18", Bytes(27, 28))
                    Type(oc.TbTrc0, "72", oc.TbTrfc1_0)
                    Assert.Equal("11 68 00", Bytes(27, 29, 120))
                    Type(oc.TbTrfc1_0, "560", oc.TbTfaw0)
                    Assert.Equal("F0 0A", Bytes(30, 31))
                    Type(oc.TbTfaw0, "34", oc.TbTrrds0)
                    Assert.Equal("00 A8", Bytes(36, 37))
                    Type(oc.TbTrrds0, "4", oc.TbTwtrs0)
                    Assert.Equal("14 00", Bytes(38, 119))
                    Type(oc.TbTwtrs0, "4", oc.TbTwtrl0)
                    Assert.Equal("00 14", Bytes(43, 44))
                    ' After these edits, offsets 126 and 127 no longer hold the values Module4
                    ' computed for them.
                    Assert.NotEqual(Hex(Module4().Skip(126).Take(2)), Bytes(126, 127))
                    ' Retyping tRAS after tRC has moved offset 27 from 11 to 10, so the shared
                    ' byte is written again.
                    Type(oc.TbTras0, "51", oc.TbTrcd0)
                    Assert.Equal("10 F8", Bytes(27, 28))

                    ' Empty and unparsable entries put the previous values (72 and 560) back in
                    ' their boxes and leave offset 29 at 68.
                    Type(oc.TbTrc0, "", oc.TbTrfc1_0)
                    Type(oc.TbTrfc1_0, "5x", oc.TbTfaw0)
                    Assert.Equal("560", oc.TbTrfc1_0.Text)
                    Assert.Equal("72", oc.TbTrc0.Text)
                    Assert.Equal("68", Main.HexSpdBuffer(29))
                    ' An out-of-range frequency opens a dialog, which is answered with OK. The box
                    ' goes back to 3200, and offsets 18 and 125 stay as they were.
                    Using d As New Dialogs("OK")
                        Type(oc.TbFreq0, "50", oc.TbTaa0)
                        Assert.True(d.Saw("Frequency editable range"))
                    End Using
                    Assert.Equal("3200", oc.TbFreq0.Text)
                    Assert.Equal("05 00", Bytes(18, 125))
                Finally
                    ' Closing here even on failure matters because every test shares one UI thread
                    ' and its default form instances.
                    oc.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub XmpProfilesEnableCopyAndRefuseProfile2Alone()
        Run(Sub()
                Dim oc = OpenEasy()
                Try
                    ' Enabling only profile 2 is refused, the box is unchecked again, and offsets
                    ' 384 to 387 stay zero.
                    Using d As New Dialogs("OK")
                        oc.CbEnabled2.Checked = True
                        Assert.True(d.Saw("Cannot enable Profile2 only."))
                    End Using
                    Assert.False(oc.CbEnabled2.Checked)
                    Assert.Equal("00 00 00 00", Bytes(384, 385, 386, 387))
                    oc.CbEnabled1.Checked = True
                    Assert.Equal("0C 4A 01 20", Bytes(384, 385, 386, 387))
                    ' The copy button fills profile 1 from the main profile, which shows up at the
                    ' listed offsets and in TbFreq1 as 2400.
                    oc.BtnCopy1.PerformClick()
                    Assert.Equal("94 07 7C 6E 11 6E D6", Bytes(393, 396, 397, 401, 404, 406, 431))
                    Assert.Equal("2400", oc.TbFreq1.Text)
                    ' Once profile 1 is enabled, profile 2 is accepted and offset 386 changes from
                    ' 01 to 03.
                    oc.CbEnabled2.Checked = True
                    Assert.Equal("03", Main.HexSpdBuffer(386))
                    oc.CbDpc1.SelectedItem = "3"
                    Assert.Equal("0B", Main.HexSpdBuffer(386))
                    Type(oc.TbVdd1, "5", oc.TbFreq1)
                    Assert.Equal("85", Main.HexSpdBuffer(393))
                    Type(oc.TbTaa1, "16", oc.TbTrcd1)
                    Assert.Equal("6B", Main.HexSpdBuffer(401))
                    ' Turning profile 1 off leaves only 08 at offset 386 and disables the profile
                    ' 2 boxes.
                    oc.CbEnabled1.Checked = False
                    Assert.Equal("00 00 08 00", Bytes(384, 385, 386, 387))
                    Assert.False(oc.TbFreq2.Enabled)
                Finally
                    oc.Close()
                End Try
            End Sub)
    End Sub
End Class

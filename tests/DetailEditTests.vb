''' <summary>The DETAIL window.</summary>
Public Class DetailEditTests

    <Fact>
    Public Sub DetailShowsEveryByteFollowsTheBufferAndIsReadOnlyWithoutAKey()
        Run(Sub()
                ' Reading the module first fills the buffer that the grids show. The five grids
                ' then hold 128, 128, 64, 64 and 128 rows.
                Start(Module4())
                RunSteps(Main.CbRead1)
                Main.BtnOverall.PerformClick()
                Dim de = Main.DetailEdit
                Try
                    Assert.True(WaitFor(Function() de.Visible))
                    Assert.Equal({128, 128, 64, 64, 128}, {de.DgvBasic, de.DgvMod, de.DgvExt, de.DgvInfo, de.DgvUser}.Select(Function(g) g.Rows.Count))
                    ' Row 18 of the basic grid shows its number, its name, its hex value and the
                    ' same value as eight binary digits, so 07 becomes 00000111.
                    Assert.Equal("18", de.DgvBasic("ByteNoBasic", 18).Value)
                    Assert.Equal("SDRAM Minimum Cycle Time (tCKAVGmin)", de.DgvBasic("FunctionBasic", 18).Value)
                    Assert.Equal("07", de.DgvBasic("HexBasic", 18).Value)
                    Assert.Equal("00000111", de.DgvBasic("BinBasic", 18).Value)
                    Assert.Equal("Module Part Number (character 1 of 20)", de.DgvInfo("FunctionInfo", 9).Value)
                    Assert.Equal("XMP ID String (0C)", de.DgvUser("FunctionUser", 0).Value)

                    ' Typing "Q" in the part number box reaches row 9 of the info grid as hex 51,
                    ' binary 01010001 and the character itself, with the window still open.
                    Main.TbPartNo.Text = "Q"
                    Assert.Equal("51", de.DgvInfo("HexInfo", 9).Value)
                    Assert.Equal("01010001", de.DgvInfo("BinInfo", 9).Value)
                    Assert.Equal("Q", CStr(de.DgvInfo("AscInfo", 9).Value))

                    Assert.True({de.DgvBasic, de.DgvMod, de.DgvExt, de.DgvInfo, de.DgvUser}.All(Function(g) g.ReadOnly))

                    ' Painting changes no cell, so the window settles.
                    Dim changes = 0
                    ' Counts value changes while messages are pumped for 300 ms. Hiding the window
                    ' on the first change stops a repaint-driven loop, so the test fails at once
                    ' instead of hanging.
                    Dim count As DataGridViewCellEventHandler = Sub()
                                                                    changes += 1
                                                                    de.Hide() ' ends a repaint loop, so the check fails at once
                                                                End Sub
                    AddHandler de.DgvBasic.CellValueChanged, count
                    Pump(300)
                    RemoveHandler de.DgvBasic.CellValueChanged, count
                    Assert.Equal(0, changes)

                    ' A new year code comes back into UpdateSpd through its box; the grids keep one edit handler.
                    Dim image = Module4()
                    image(323) = &H21
                    image(100) = &H1 ' moves the CRC, whose Bin and Asc cells follow its Hex
                    Plug(image)
                    RunSteps(Main.CbRead1)
                    Assert.Equal("21", de.DgvInfo("HexInfo", 3).Value)
                    Assert.Equal(New LibConvert().Hex2Bin(CStr(de.DgvBasic("HexBasic", 126).Value)), de.DgvBasic("BinBasic", 126).Value)
                    ' Reaches the grid's private event list through reflection to check that
                    ' reading again left exactly one CellValueChanged handler.
                    Dim key = GetType(DataGridView).GetField("CellValueChangedEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
                    Dim events = CType(GetType(System.ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(de.DgvBasic), System.ComponentModel.EventHandlerList)
                    Assert.Equal(1, events(key).GetInvocationList().Length)
                Finally
                    de.Close()
                End Try
            End Sub)
    End Sub
End Class

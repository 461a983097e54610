''' <summary>The CL SUPPORTED window, opened by EASY's CAS Edit buttons.</summary>
Public Class CasLatenciesTests

    <Fact>
    Public Sub CheckBoxesFollowAndWriteTheCasBytes()
        ' Opens the EASY window, then the CL window for profile 0. Both windows are closed at the
        ' end, and the EASY window is closed even when an assert fails.
        Run(Sub()
                Dim oc = SubOcTests.OpenEasy()
                Try
                    oc.BtnCas0.PerformClick()
                    Dim cl = Main.CasLatencies
                    Assert.True(WaitFor(Function() cl.Visible))
                    Assert.True(cl.CbByte20_Bit2.Checked And cl.CbByte21_Bit5.Checked)
                    Assert.False(cl.CbByte20_Bit0.Checked Or cl.CbByte21_Bit6.Checked Or cl.CbHighRange.Checked)
                    Assert.Equal("CL=7", cl.LblByte20_Bit0.Text)
                    ' Ticking byte 20 bit 0 must leave byte 20 at "7D". Ticking the high range
                    ' sets byte 23 to "80" and moves the bit-0 label from CL=7 to CL=23, and a
                    ' second click restores both.
                    Click(cl.CbByte20_Bit0)
                    Assert.Equal("7D", Main.HexSpdBuffer(20))
                    Click(cl.CbHighRange)
                    Assert.Equal("80", Main.HexSpdBuffer(23))
                    Assert.Equal("CL=23", cl.LblByte20_Bit0.Text)
                    Click(cl.CbHighRange)
                    Assert.Equal("00", Main.HexSpdBuffer(23))
                    Assert.Equal("CL=7", cl.LblByte20_Bit0.Text)

                    ' Profile 1's CAS button is clicked only after its enable box is ticked. That
                    ' window reports ProfileNo 1 and writes its bit to byte 398, while byte 20
                    ' keeps profile 0's "7D".
                    oc.CbEnabled1.Checked = True
                    oc.BtnCas1.PerformClick()
                    Dim cl1 = Main.CasLatencies
                    Assert.Equal(1, cl1.ProfileNo)
                    Assert.False(cl1.CbByte20_Bit2.Checked)
                    Click(cl1.CbByte21_Bit0)
                    Assert.Equal("01 7D", Main.HexSpdBuffer(398) & " " & Main.HexSpdBuffer(20))
                    cl1.Close()
                    cl.Close()
                Finally
                    oc.Close()
                End Try
            End Sub)
    End Sub
End Class

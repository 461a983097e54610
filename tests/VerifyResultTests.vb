''' <summary>The Verify Result window, offered after a VERIFY that finds differences.</summary>
Public Class VerifyResultTests

    <Fact>
    Public Sub VerifyResultListsBothSidesAndFiltersTheDifferences()
        Run(Sub()
                Start(Module4())
                RunSteps(Main.CbRead1)
                ' READ is unchecked so the next RUN only verifies. With the mask off, the changed
                ' part number is compared as well.
                Click(Main.CbRead1)
                Main.CbVerifyMask.Checked = False
                ' The part number starts at offset 329, so its nineteenth character sits at offset
                ' 347. There the buffer holds "F" (46) while the module holds "E" (45).
                Main.TbPartNo.Text = "DDR4-2400-8G-SAMPLF"
                ' Answers Yes to the dialog that follows the failed VERIFY, which opens the result
                ' window.
                Using d As New Dialogs("Yes")
                    Assert.Equal("FAIL", RunSteps(Main.CbVerify1))
                End Using
                Dim vr = OpenForm(Of SPDPGM2.VerifyResult)()
                Assert.NotNull(vr)
                Try
                    Dim g = vr.DgvVerifyResult
                    Assert.Equal(512, g.Rows.Count)
                    Assert.Equal({"347", "Module Part Number (character 19 of 20)", "46", "45"}, Enumerable.Range(0, 4).Select(Function(c) CStr(g(c, 347).Value)))
                    Assert.Equal(Drawing.Color.Red, g("VrBufHex", 347).Style.ForeColor)
                    Assert.NotEqual(Drawing.Color.Red, g("VrBufHex", 346).Style.ForeColor)
                    ' Each press switches between listing all 512 offsets and listing only the
                    ' differing ones, here just 347.
                    vr.BtnSwichMode.PerformClick()
                    Assert.Equal(1, g.Rows.Count)
                    Assert.Equal("347", CStr(g(0, 0).Value))
                    vr.BtnSwichMode.PerformClick()
                    Assert.Equal(512, g.Rows.Count)
                Finally
                    vr.Close()
                End Try
            End Sub)
    End Sub
End Class

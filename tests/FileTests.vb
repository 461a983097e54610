''' <summary>LOAD and SAVE through their file dialogs.</summary>
Public Class FileTests

    ''' <summary>
    ''' Answers the file dialog with the given path and every other dialog with the button text,
    ''' then clicks LOAD. It raises Idle once so idle-queued work runs before the dialog hook is
    ''' disposed. The hook is returned so callers can check which messages it saw.
    ''' </summary>
    Private Shared Function Load(file As String, Optional button As String = "OK") As Dialogs
        Dim pick = Dialogs.FileName(file)
        Dim d As New Dialogs(Function(f) If(f.GetType().Name = "DialogForm", pick.Invoke(f), button))
        Main.BtnLoad.PerformClick()
        Application.RaiseIdle(EventArgs.Empty)
        d.Dispose()
        Return d
    End Function

    ''' <summary>
    ''' Works like Load but for SAVE; the Using block disposes the dialog hook.
    ''' </summary>
    Private Shared Sub Save(file As String)
        Using New Dialogs(Dialogs.FileName(file))
            Main.BtnSave.PerformClick()
            Application.RaiseIdle(EventArgs.Empty)
        End Using
    End Sub

    ''' <summary>
    ''' Builds the layout the loader accepts: 32 rows of 16 two-digit uppercase hex values joined by
    ''' commas, each row ending in CRLF. A 512-byte image gives 512 cells.
    ''' </summary>
    Private Shared Function Csv(image As Byte()) As String
        Return String.Join(vbCrLf, Enumerable.Range(0, 32).Select(Function(r) String.Join(",", image.Skip(r * 16).Take(16).Select(Function(x) x.ToString("X2"))))) & vbCrLf
    End Function

    <Fact>
    Public Sub LoadFillsTheBufferAndEveryView()
        Run(Sub()
                Start(Module4())
                Dim bin = Path.Combine(Folder, "load.bin")
                File.WriteAllBytes(bin, Module4())
                ' A BIN load fills the buffer, puts the file name in the command group title, logs
                ' the load, and refreshes the part number and the summary tab.
                Load(bin)
                Assert.Equal(Hex(Module4()), Buffer())
                Assert.Equal("load.bin", Main.GbCmdSet.Text)
                Assert.EndsWith("Loaded from the file.", Main.RtbDeviceStatus.Text)
                Assert.Equal("DDR4-2400-8G-SAMPLE", Main.TbPartNo.Text)
                Assert.StartsWith("DDR4-2400 17-17-17-39 8GB 1Rx8 UDIMM", Main.TabCmd1.Text)

                ' Setting byte 340 to 5A before writing the CSV shows that the CSV itself, not the
                ' earlier BIN load, fed the buffer.
                Dim image = Module4()
                image(340) = &H5A
                Dim csvFile = Path.Combine(Folder, "load.csv")
                File.WriteAllText(csvFile, Csv(image))
                Load(csvFile)
                Assert.Equal("5A", Main.HexSpdBuffer(340))
                Assert.Equal("load.csv", Main.GbCmdSet.Text)
                Assert.Equal("CSV", Main.LastFileLoadType)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadRefusesBadFilesWithTheirOwnMessage()
        Run(Sub()
                Start(Module4())
                Dim before = Buffer()
                Dim bad = Module4()
                ' Each bad file is paired with the message its dialog must show. The buffer must
                ' stay unchanged after every refusal.
                Dim cases = New Dictionary(Of String, String) From {
                    {"short.bin", "Data size(Byte):511"},
                    {"rows.csv", "Please use 16 columns * 32 rows format of data."},
                    {"lower.csv", "It contains characters that are not hexadecimal numbers."},
                    {"text.csv", "It contains characters that are not hexadecimal numbers."},
                    {"other.txt", "Support '.csv' '.bin' extention only."}}
                ' The bad files are: 511 bytes, one short of a full image; 31 rows, which breaks
                ' the 16 by 32 layout; lowercase "6e", refused like any non-hex text; and a .txt
                ' name, refused whatever its content.
                File.WriteAllBytes(Path.Combine(Folder, "short.bin"), bad.Take(511).ToArray())
                File.WriteAllText(Path.Combine(Folder, "rows.csv"), String.Join(vbCrLf, Csv(bad).Split({vbCrLf}, StringSplitOptions.None).Take(31)))
                File.WriteAllText(Path.Combine(Folder, "lower.csv"), Csv(bad).Replace("6E", "6e"))
                File.WriteAllText(Path.Combine(Folder, "text.csv"), Csv(bad).Replace("6E", "XY"))
                File.WriteAllBytes(Path.Combine(Folder, "other.txt"), bad)
                For Each c In cases
                    Dim d = Load(Path.Combine(Folder, c.Key))
                    Assert.True(d.Saw(c.Value), c.Key)
                    Assert.Equal(before, Buffer())
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesFilesThatLoadBack()
        Run(Sub()
                Start(Module4())
                RunSteps(Main.CbRead1)
                Dim bin = Path.Combine(Folder, "saved.bin")
                Dim csvFile = Path.Combine(Folder, "saved.csv")
                ' Deleting the old files first means the checks can only pass on what this Save
                ' wrote.
                File.Delete(bin)
                File.Delete(csvFile)
                Save(bin)
                Assert.Equal(Hex(Module4()), Hex(File.ReadAllBytes(bin)))
                Assert.EndsWith("Saved to the file.", Main.RtbDeviceStatus.Text)
                Assert.Equal("saved.bin", Main.GbCmdSet.Text)
                Save(csvFile)
                ' The CSV is read back as Shift_JIS and must match the Csv helper's text exactly,
                ' CRLFs included.
                Assert.Equal(Csv(Module4()), File.ReadAllText(csvFile, Text.Encoding.GetEncoding("Shift_JIS")))
                ' Changing the part number before each Load shows the buffer really came back from
                ' the file. The UPPER.BIN case checks that an uppercase extension is accepted both
                ' ways.
                Main.TbPartNo.Text = "SOMETHING ELSE"
                Load(csvFile)
                Assert.Equal(Hex(Module4()), Buffer())
                Save(Path.Combine(Folder, "UPPER.BIN"))
                Main.TbPartNo.Text = "SOMETHING ELSE"
                Load(Path.Combine(Folder, "UPPER.BIN"))
                Assert.Equal(Hex(Module4()), Buffer())
            End Sub)
    End Sub
End Class

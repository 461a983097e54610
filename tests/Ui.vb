Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one UI thread, where the forms' default instances live (My.Forms is
''' per thread), and starts the program there as My.Application does: MainForm's default instance,
''' shown, with the module file that SPD_MODULE names, in a fresh temporary working folder.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private Worker As Thread
    Public Folder As String

    Public ReadOnly Property Main As SPDPGM2.MainForm
        Get
            Return SPDPGM2.My.MyProject.Forms.MainForm
        End Get
    End Property

    Public Sub Run(body As Action)
        If Worker Is Nothing Then
            Worker = New Thread(Sub()
                                    For Each a In Work.GetConsumingEnumerable()
                                        a()
                                    Next
                                End Sub)
            Worker.SetApartmentState(ApartmentState.STA)
            Worker.IsBackground = True
            Worker.Start()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim stray As Dialogs = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         ' A dialog no test answers is closed after three seconds, and fails the test.
                         stray = New Dialogs(Function(f) Nothing, 60)
                         Try
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             stray.Dispose()
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
        Assert.Empty(stray.Said)
    End Sub

    ''' <summary>Lets the forms handle their messages and worker ticks for a while.</summary>
    Public Sub Pump(ms As Integer)
        WaitFor(Function() False, ms)
    End Sub

    Public Function WaitFor(condition As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim stopAt = DateTime.Now.AddMilliseconds(ms)
        While Not condition()
            If DateTime.Now > stopAt Then Return False
            Application.DoEvents()
            Application.RaiseIdle(EventArgs.Empty)
            Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Starts the program with a module of these bytes (Nothing: no adapter) and waits for its
    ''' state; when it runs already, swaps the module, clears the protection and the run steps.
    ''' </summary>
    Public Sub Start(Optional image As Byte() = Nothing)
        If Folder Is Nothing Then
            Folder = Path.Combine(Path.GetTempPath(), "spdpgm2-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Folder)
            Directory.SetCurrentDirectory(Folder)
        End If
        Plug(image)
        If image IsNot Nothing Then Assert.True(New SPDPGM2.OperateSpd().ClearWriteProtect(True))
        If Not Main.Visible Then
            Main.Show()
            Assert.True(WaitFor(Function() Main.TbRunState.Text = If(image Is Nothing, "NOT READY", "READY"), 8000))
        Else
            For Each cb In {Main.CbRead1, Main.CbRps1, Main.CbCwp1, Main.CbWrite1, Main.CbVerify1, Main.CbSwp1}
                If cb.Checked Then Click(cb)
            Next
        End If
        Main.RtbDeviceStatus.Text = ""
    End Sub

    ''' <summary>Closes the program as the user does; the next Start opens a fresh default instance.</summary>
    Public Sub Quit()
        Main.Close()
        Pump(100)
    End Sub

    Public ReadOnly Property ModulePath As String
        Get
            Return Path.Combine(Folder, "module.bin")
        End Get
    End Property

    ''' <summary>Puts a module with these bytes in the adapter (Nothing: unplugs the adapter).</summary>
    Public Sub Plug(image As Byte())
        If image Is Nothing Then
            Environment.SetEnvironmentVariable("SPD_MODULE", Nothing)
        Else
            File.WriteAllBytes(ModulePath, image)
            Environment.SetEnvironmentVariable("SPD_MODULE", ModulePath)
        End If
    End Sub

    ''' <summary>Checks these steps, presses RUN and returns the state it ends in.</summary>
    Public Function RunSteps(ParamArray steps As CheckBox()) As String
        For Each cb In steps
            If Not cb.Checked Then Click(cb)
        Next
        Main.BtnRun1.PerformClick()
        Application.RaiseIdle(EventArgs.Empty)
        Return Main.TbRunState.Text
    End Function

    ''' <summary>A DDR4-2400 8GB 1Rx8 UDIMM image with its CRCs right, serial 00000001.</summary>
    Public Function Module4() As Byte()
        Dim b(511) As Byte
        Dim vals As Integer() = {0, &H23, 1, &H11, 2, &HC, 3, 2, 4, &H45, 5, &H21, 12, 1, 13, 3, 18, 7, 20, &H7C, 21, &H3F,
            24, &H6E, 25, &H6E, 26, &H6E, 27, &H11, 28, 0, 29, &H6E, 30, &HF0, 31, &HA, 125, &HD6,
            323, &H26, 324, &H50, 328, 1}
        For i = 0 To vals.Length - 1 Step 2
            b(vals(i)) = vals(i + 1)
        Next
        Dim pn = Text.Encoding.ASCII.GetBytes("DDR4-2400-8G-SAMPLE")
        Array.Copy(pn, 0, b, 329, pn.Length)
        For Each s In {0, 128}
            Dim c = 0
            For i = s To s + 125
                c = c Xor (CInt(b(i)) << 8)
                For j = 0 To 7
                    c = If((c And &H8000) <> 0, ((c << 1) Xor &H1021), c << 1) And &HFFFF
                Next
            Next
            b(s + 126) = c And &HFF
            b(s + 127) = c >> 8
        Next
        Return b
    End Function

    Public Function Buffer() As String
        Return String.Join(" ", Main.HexSpdBuffer)
    End Function

    Public Function Hex(bytes As IEnumerable(Of Byte)) As String
        Return String.Join(" ", bytes.Select(Function(x) x.ToString("X2")))
    End Function

    ''' <summary>Leaves a text box as the user does, so that its Validating runs.</summary>
    Public Sub Type(box As TextBox, text As String, away As Control)
        box.Focus()
        box.Text = text
        away.Focus()
        Pump(20)
    End Sub

    ''' <summary>Clicks a check box, label or link as the mouse does.</summary>
    Public Sub Click(c As Control)
        If TypeOf c Is LinkLabel Then
            Dim l = CType(c, LinkLabel)
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                Invoke(l, {New LinkLabelLinkClickedEventArgs(l.Links(0))})
        Else
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                Invoke(c, {EventArgs.Empty})
        End If
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function
End Module

''' <summary>
''' Answers the modal dialogs that a job opens: presses the button that the answer names in each
''' one (Nothing: closes it) after it has been open for the given ticks, and keeps what they said.
''' </summary>
Public Class Dialogs
    Implements IDisposable
    Private WithEvents Clock As New System.Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly Answer As Func(Of Form, String)
    Private ReadOnly Patience As Integer
    Private ReadOnly Seen As New Dictionary(Of Form, Integer)
    Public ReadOnly Said As New List(Of String)

    Public Sub New(button As String)
        Me.New(Function(f) button)
    End Sub

    Public Sub New(answer As Func(Of Form, String), Optional patience As Integer = 0)
        Me.Answer = answer
        Me.Patience = patience
        Clock.Start()
    End Sub

    ''' <summary>Types a path into a file dialog and accepts it.</summary>
    Public Shared Function FileName(path As String) As Func(Of Form, String)
        Return Function(f)
                   Find(f).OfType(Of ComboBox).Last(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Return CType(f.AcceptButton, Button).Text
               End Function
    End Function

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim n As Integer = 0
            Seen.TryGetValue(f, n)
            Seen(f) = n + 1
            If n < Patience Then Continue For
            Seen.Remove(f)
            Dim texts = f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))
            Said.Add(f.Text & "|" & String.Join("|", texts))
            Dim name = Answer(f)
            Dim b = Find(f).OfType(Of Button).FirstOrDefault(Function(x) name IsNot Nothing AndAlso (x.Text = name OrElse x.Name = name))
            If b IsNot Nothing Then b.PerformClick() Else f.Close()
        Next
    End Sub

    Public Shared Function Find(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Find(x)))
    End Function

    Public Function Saw(text As String) As Boolean
        Return Said.Any(Function(s) s.Contains(text))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class

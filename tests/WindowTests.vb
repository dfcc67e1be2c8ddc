Imports System.Security.Cryptography
Imports System.Text
Imports Changer.My.MyProject

''' <summary>The windows as the program joins them: through their default instances.</summary>
<Collection("Update server")>
Public Class WindowTests
    Implements IDisposable

    ''' <summary>
    ''' Every character a generated salt may contain.
    ''' </summary>
    Private Const Alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyzäüö0123456789!@#$%^&*()_+=][}{<>"

    ''' <summary>
    ''' This exposes the protected OnCreateMainForm, so the main form can be obtained without
    ''' starting the message loop.
    ''' </summary>
    Private Class Start
        Inherits Changer.My.MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    ''' <summary>
    ''' The main window is shown with no boxes, because the fixture offers the installed version;
    ''' the click is then given time to open its window and minimize the main one.
    ''' </summary>
    Private Function OpenFrom(button As Button) As Form
        Dim main = Forms.GENETIX
        Assert.Empty(Answering(AddressOf main.Show))
        button.PerformClick()
        ' Twenty rounds of DoEvents and a 50 ms sleep, about one second, so the window manager can
        ' apply the show and the minimize.
        Pump()
        Assert.Equal(FormWindowState.Minimized, main.WindowState)
        Return main
    End Function

    Private Function Captions(job As Action) As String()
        Return Answering(job).Select(Function(box) box.Item1).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsGenetix()
        Dim main = New Start().CreateMainForm()
        Assert.Same(Forms.GENETIX, main)
        Assert.Empty(Answering(AddressOf main.Show))
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub SecureHashSaltsAndHashesTheText()
        Dim main = OpenFrom(Forms.GENETIX.Button1)
        Dim window = Forms.SecureHash
        Assert.True(window.Visible)
        window.Button5.PerformClick()
        ' Button5 fills the salt with 2000 characters.
        Assert.Equal(2000, window.SaltxT.Text.Length)
        Assert.All(window.SaltxT.Text, Sub(c) Assert.Contains(CStr(c), Alphabet))
        window.Basicx.Text = "pässword"
        window.Button6.PerformClick()
        ' The expected hash is SHA-512 over the UTF-8 bytes of the text followed by the salt, in
        ' Base64; the "ä" makes the encoding matter.
        Dim digest = SHA512.Create().ComputeHash(Encoding.UTF8.GetBytes("pässword" & window.SaltxT.Text))
        Assert.Equal(Convert.ToBase64String(digest), window.Securex.Text)
        window.Close()
        Pump()
        ' Closing the hash window puts the main window back to Normal.
        Assert.Equal(FormWindowState.Normal, main.WindowState)
    End Sub

    <Fact>
    Public Sub HashingNeedsTextAndSalt()
        OpenFrom(Forms.GENETIX.Button1)
        Dim window = Forms.SecureHash
        window.Button5.PerformClick()
        window.Securex.Text = "earlier hash"
        ' Basicx is still empty, so the box appears and the earlier hash stays.
        Assert.Equal({"No valid String or Number"}, Captions(AddressOf window.Button6.PerformClick))
        Assert.Equal("earlier hash", window.Securex.Text)
        window.Basicx.Text = "text"
        window.SaltxT.Clear()
        ' With text but no salt the warning appears and the hash field is emptied.
        Assert.Equal({"Warning, no Salt generated"}, Captions(AddressOf window.Button6.PerformClick))
        Assert.Equal("", window.Securex.Text)
    End Sub

    <Fact>
    Public Sub ClearButtonsClearTheirFields()
        OpenFrom(Forms.GENETIX.Button1)
        Dim window = Forms.SecureHash
        ' All three fields are refilled before each click, so each result shows what that one
        ' button cleared.
        Dim fill = Sub()
                       window.Basicx.Text = "text"
                       window.SaltxT.Text = "salt"
                       window.Securex.Text = "hash"
                   End Sub
        Dim fields = Function() {window.Basicx.Text, window.SaltxT.Text, window.Securex.Text}
        fill()
        window.Button1.PerformClick()
        Assert.Equal({"", "salt", "hash"}, fields())
        fill()
        window.Button2.PerformClick()
        Assert.Equal({"text", "", "hash"}, fields())
        fill()
        window.Button3.PerformClick()
        Assert.Equal({"text", "salt", ""}, fields())
        fill()
        ' Button4 clears all three, where Buttons 1 to 3 each clear only one.
        window.Button4.PerformClick()
        Assert.Equal({"", "", ""}, fields())
    End Sub

    <Fact>
    Public Sub CloseBothFormsClosesGenetix()
        Dim main = OpenFrom(Forms.GENETIX.Button1)
        Dim window = Forms.SecureHash
        ' Button7 disposes both the hash window and the main window.
        window.Button7.PerformClick()
        Assert.True(window.IsDisposed)
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub InfoShowsEachMessage()
        Dim main = OpenFrom(Forms.GENETIX.Button2)
        Dim window = Forms.INFO
        Assert.True(window.Visible)
        Assert.Equal({"What is a Salt?", "Which Hashes is the Programm using?", "What is a HWID?", "Contact Me", "Difference between Hash Algorithms"},
                     Captions(Sub()
                                  ' Each button shows one box, so the captions come back in click
                                  ' order.
                                  For Each button In {window.Salt, window.Hashes, window.HWID, window.Contact, window.Button1}
                                      button.PerformClick()
                                  Next
                              End Sub))
        window.Close()
        Pump()
        Assert.Equal(FormWindowState.Normal, main.WindowState)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing every form makes each test's default instances new ones, whose Load runs
        ' again.
        CloseAllForms()
    End Sub
End Class

''' <summary>
''' Help window whose buttons each open a modal, OK-only message box with a fixed explanation, and
''' which puts the GENETIX window back into its normal window state as it closes.
''' </summary>
Public Class INFO

    ''' <summary>
    ''' FormClosing fires whether the user or code closes this window, so GENETIX is brought back
    ''' from a minimized or maximized state however this window is dismissed.
    ''' </summary>
    Private Sub INFO_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        For Each frm As Form In Application.OpenForms
            With GENETIX
                .WindowState = FormWindowState.Normal
            End With
        Next frm
    End Sub

    Private Sub Salt_Click(sender As Object, e As EventArgs) Handles Salt.Click
        MessageBox.Show("A Salt is a random string used to modify a hash. If a Salt is added to a Hash it is 1. More secure and 2. Even if another person hashes the same Text, with the same Hash Algorith and same Salt, the End-Hash will be unique.", "What is a Salt?", MessageBoxButtons.OK)
    End Sub

    Private Sub Hashes_Click(sender As Object, e As EventArgs) Handles Hashes.Click
        MessageBox.Show("This will be Private for now.^^", "Which Hashes is the Programm using?", MessageBoxButtons.OK)
    End Sub

    Private Sub HWID_Click(sender As Object, e As EventArgs) Handles HWID.Click
        MessageBox.Show("So first off, there is no such thing like a HWID. Take a Programm that displays your HWID for example. The programm takes several IDs of your Hardware like the Processor ID, Motherboard ID, Mac Adress and HDD ID, puts them together and displays it. So basically a HWID consists of severall Hardware IDs put together.", "What is a HWID?", MessageBoxButtons.OK)
    End Sub

    Private Sub Contact_Click(sender As Object, e As EventArgs) Handles Contact.Click
        ' vbCrLf breaks the text so each contact line shows on its own row in the box.
        MessageBox.Show("Skype: Dalvenex (Red Wolf as picture)" & vbCrLf & "PerfectAim: Dalvenex" & vbCrLf, "Contact Me", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Button1 is the one that explains when to pick the normal or the strong hash function.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MessageBox.Show("I'd recommend using the 'Normal-Hash-Function' for basic stuff like forum passwords or smth like that and the 'Strong-Hash-Function' for literally everything.", "Difference between Hash Algorithms", MessageBoxButtons.OK)
    End Sub
End Class

' Builds a random 2000-character salt and hashes typed text with it. Button5 puts a salt into
' SaltxT via GenerateSalt, and Button6 sends Basicx through HashWithSalt into Securex. A salt must
' therefore be present before hashing. The remaining buttons clear boxes or close this form and
' GENETIX.
Imports System.Text
Imports System.Security.Cryptography

Public Class SecureHash

    Private Sub Basicx_TextChanged(sender As Object, e As EventArgs) Handles Basicx.TextChanged

    End Sub

    Private Sub SecureHash_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        For Each openForm As Form In Application.OpenForms
            ' Restores GENETIX to its normal window state as this form closes.
            GENETIX.WindowState = FormWindowState.Normal
        Next
    End Sub

    ''' <summary>
    ''' Each of the 2000 rounds reads four random bytes as an unsigned 32-bit value and keeps its
    ''' remainder by the alphabet's 84 characters, e.g. 170 Mod 84 = 2 picks "C".
    ''' </summary>
    Public Function GenerateSalt() As String ' Function for build a random Salt, dont change
        Dim alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyzäüö0123456789!@#$%^&*()_+=][}{<>"
        Dim salt As String = ""
        Dim rng As New RNGCryptoServiceProvider()
        Dim sB As New StringBuilder
        ' Upper bound 3 gives four bytes, exactly what ToUInt32 reads from offset 0.
        Dim buffer(3) As Byte
        Dim index As Integer
        Dim i As Integer
        For i = 1 To 2000
            rng.GetBytes(buffer)
            index = CInt(BitConverter.ToUInt32(buffer, 0) Mod CUInt(alphabet.Length))
            If String.IsNullOrEmpty(alphabet) Then alphabet = SaltxT.Text
            salt += alphabet.Substring(index, 1)
        Next
        rng.Dispose()
        Return salt
    End Function

    ''' <summary>
    ''' Returns the Base64 of the SHA-512 of the text followed by SaltxT's text; the 64-byte digest
    ''' always yields 88 characters.
    ''' </summary>
    Public Function HashWithSalt(ByVal password As String) As String
        Dim hash As String
        If SaltxT.Text = "" Then

            If MessageBox.Show("Generate secure Salt first", "Warning, no Salt generated", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
            End If
        ElseIf Not SaltxT.Text = "" Then
            ' Text comes before salt, so swapping the order changes every hash.
            Dim code = System.Text.Encoding.UTF8.GetBytes(password & SaltxT.Text)
            Dim sha512 As New System.Security.Cryptography.SHA512Cng()
            hash = Convert.ToBase64String(sha512.ComputeHash(code))
        End If
        Return hash
    End Function

    Private Sub SaltxT_TextChanged(sender As Object, e As EventArgs) Handles SaltxT.TextChanged

    End Sub

    Private Sub Securex_TextChanged(sender As Object, e As EventArgs) Handles Securex.TextChanged

    End Sub


    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Empty input is refused before hashing is attempted.
        If Basicx.Text = "" Then
            MessageBox.Show("Enter a Word, Sentence, String or Numbers to continue the hashing Process", "No valid String or Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Securex.Text = HashWithSalt(Basicx.Text)

    End Sub

    ''' <summary>
    ''' Clears input, output and salt together.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Basicx.Clear()
        Securex.Clear()
        SaltxT.Clear()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Securex.Clear()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SaltxT.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Basicx.Clear()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.Close()
        ' Closing GENETIX as well ends the whole program from here.
        GENETIX.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Generate secure Salt.
        SaltxT.Text = GenerateSalt()
    End Sub
End Class

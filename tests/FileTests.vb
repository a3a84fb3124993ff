''' <summary>
''' Checks that Encrypt and Decrypt round-trip a results-style line through temporary files, and
''' that each shows a failure message and returns False when its input is missing or not encrypted.
''' </summary>
Public Class FileTests

    Private Shared Function TempFile() As String
        Return Path.Combine(Path.GetTempPath(), "sg3-" & Guid.NewGuid().ToString("N"))
    End Function

    <Fact>
    Public Sub EncryptedFileDecryptsToTheSameText()
        Dim plain As String = TempFile(), secret As String = TempFile(), back As String = TempFile()
        File.WriteAllText(plain, "Sam~1/2/2026~12~20~Sums~")
        Assert.True(Encrypt(plain, secret))
        Assert.DoesNotContain("Sums", File.ReadAllText(secret))
        Assert.True(Decrypt(secret, back))
        Assert.Equal("Sam~1/2/2026~12~20~Sums~", File.ReadAllText(back))
    End Sub

    <Fact>
    Public Sub MissingOrPlainFileIsReportedAndFails()
        Dim plain As String = TempFile()
        File.WriteAllText(plain, "not encrypted")
        Dim encrypted As Boolean = True, decrypted As Boolean = True
        ' Encrypt gets a fresh temp name with no file behind it; the results are caught in locals
        ' because Answering only takes an Action.
        Answering(Sub() encrypted = Encrypt(TempFile(), TempFile()), Reading("File encryption failure"))
        Answering(Sub() decrypted = Decrypt(plain, TempFile()), Reading("File decryption failure"))
        Assert.False(encrypted)
        Assert.False(decrypted)
    End Sub
End Class

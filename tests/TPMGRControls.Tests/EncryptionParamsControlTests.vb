Imports TPMGR.Controls
Imports Xunit

Public Class EncryptionParamsControlTests

    <Fact>
    Public Sub EmptySaltAndIVFallBackToTheDefaults()
        Using c As New EncryptionParamsControl()
            c.Salt = ""
            c.IV = ""
            ' An empty salt and IV read back as the defaults, not as empty strings.
            Assert.Equal(DefaultRijndaelParameters.Salt, c.Salt)
            Assert.Equal(DefaultRijndaelParameters.InitializationVector, c.IV)
        End Using
    End Sub

    <Fact>
    Public Sub WhitespaceSaltIsReturnedAsTyped()
        Using c As New EncryptionParamsControl()
            c.Salt = "  "
            ' Only the empty string falls back: two spaces count as a typed salt.
            Assert.Equal("  ", c.Salt)
        End Using
    End Sub

    <Fact>
    Public Sub UnparsableIterationsFallBackToTheDefault()
        Using c As New EncryptionParamsControl()
            c.txtIterations.Text = "abc"
            ' Iterations are parsed from the text box when read; text that does not parse gives
            ' the default.
            Assert.Equal(DefaultRijndaelParameters.Iterations, c.Iterations)
        End Using
    End Sub

    <Fact>
    Public Sub ParsableIterationsAreReturnedUnchecked()
        Using c As New EncryptionParamsControl()
            c.txtIterations.Text = "-5"
            ' A parsed value comes back unchanged, so -5 is returned with no range check by the
            ' getter.
            Assert.Equal(-5, c.Iterations)
        End Using
    End Sub

End Class

Imports System.IO
Imports TPMGR.Localization
Imports Xunit

Public Class LanguageEngineTests

    <Fact>
    Public Sub ValuesComeFromTheFileAndUnknownKeysComeBack()
        Dim file As String = Path.GetTempFileName()
        Try
            ' The second value itself contains " = ", so the engine must split each line at its
            ' first = only to give "Wait = please".
            System.IO.File.WriteAllText(file, "EncParams.Salt=Salt:" & vbLf & "Loading.PleaseWait=Wait = please" & vbLf)
            Dim lng As New LanguageEngine(file, "English")

            Assert.Equal("Salt:", lng.LngString("EncParams.Salt"))
            Assert.Equal("Wait = please", lng.LngString("Loading.PleaseWait"))
            ' A key absent from the file comes back as the key itself.
            Assert.Equal("EncParams.IV", lng.LngString("EncParams.IV"))
        Finally
            System.IO.File.Delete(file)
        End Try
    End Sub

End Class

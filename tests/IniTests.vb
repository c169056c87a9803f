' The forms and submit.ini beside the exe are shared, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class IniTests
    ''' <summary>
    ''' A file in the temp folder keeps these tests apart from the submit.ini that the form and send
    ''' tests share.
    ''' </summary>
    Private ReadOnly IniFile As String = Path.Combine(Path.GetTempPath(), "OrderSubmitIniTest.ini")

    <Fact>
    Public Sub GetIniVal_GivesDefaultWhenMissingAndMatchesNamesWithoutCase()
        ' Deleting first makes the missing-file case hold however earlier runs left the temp
        ' folder.
        File.Delete(IniFile)
        Assert.Equal("none", GetIniVal("App", "FromName", "none", IniFile))
        File.WriteAllText(IniFile, "[Other]" & vbCrLf & "FromName=Bob" & vbCrLf & "[app]" & vbCrLf & "SubmitTo=Jax/" & vbCrLf)
        ' FromName under [Other] must not leak into App, while the lowercase [app] section and the
        ' submitto key still match.
        Assert.Equal("none", GetIniVal("App", "FromName", "none", IniFile))
        Assert.Equal("Jax/", GetIniVal("App", "submitto", "none", IniFile))
        ' The 128-character buffer holds 127 characters.
        File.WriteAllText(IniFile, "[App]" & vbCrLf & "FromName=" & New String("x"c, 200))
        Assert.Equal(New String("x"c, 127), GetIniVal("App", "FromName", "", IniFile))
    End Sub

    <Fact>
    Public Sub SetIniVal_ReplacesInPlaceAndAddsKeysAndSections()
        File.WriteAllText(IniFile, "[App]" & vbCrLf & "UseSSL=True" & vbCrLf & "FromName=Bob" & vbCrLf & vbCrLf & "[Other]" & vbCrLf & "FromName=Al" & vbCrLf)
        ' Only the value changes, so the key keeps its stored spelling UseSSL, as the full-file
        ' check below shows.
        Assert.True(SetIniVal("App", "usessl", "False", IniFile))
        Assert.True(SetIniVal("App", "SubmitTo", "Indy/", IniFile))
        Assert.True(SetIniVal("Next", "A", "1", IniFile))
        ' A new key lands after its section's last entry and ahead of the blank line, and a new
        ' section is appended at the end.
        Assert.Equal("[App]" & vbCrLf & "UseSSL=False" & vbCrLf & "FromName=Bob" & vbCrLf & "SubmitTo=Indy/" & vbCrLf & vbCrLf &
                     "[Other]" & vbCrLf & "FromName=Al" & vbCrLf & "[Next]" & vbCrLf & "A=1" & vbCrLf, File.ReadAllText(IniFile))
        ' A path inside a file cannot be written, and SetIniVal reports that by returning False
        ' rather than throwing.
        Assert.False(SetIniVal("App", "A", "1", Path.Combine(IniFile, "no folder.ini")))
    End Sub
End Class

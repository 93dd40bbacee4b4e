''' <summary>
''' Checks that the embedded images and sound load as expected and that My.Settings returns the
''' single shared default settings instance.
''' </summary>
Public Class MyTests

    <Fact>
    Public Sub ResourcesReturnTheEmbeddedImagesAndSound()
        For Each image As System.Drawing.Bitmap In {My.Resources.Bat, My.Resources.batside, My.Resources.Donate, My.Resources.Play_button, My.Resources.Plug, My.Resources.Stop_button, My.Resources.trianglealert}
            Assert.Equal(New System.Drawing.Size(16, 16), image.Size)
        Next
        Using sound As System.IO.UnmanagedMemoryStream = My.Resources.Sound_Battery_Low
            Dim header(3) As Byte
            ' A WAVE sound begins with the four ASCII bytes RIFF.
            sound.Read(header, 0, 4)
            Assert.Equal("RIFF", System.Text.Encoding.ASCII.GetString(header))
        End Using
    End Sub

    <Fact>
    Public Sub SettingsReturnTheSharedDefault()
        Assert.NotNull(My.Settings)
        ' Same compares references, so an equal but separate instance would fail.
        Assert.Same(My.MySettings.Default, My.Settings)
    End Sub
End Class

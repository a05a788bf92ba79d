Public Class StartTests
    <Fact>
    Sub DefaultModelShowsTheSurfaceEchoAndTheFirstLayerEcho()
        Using form = Open()
            Dim surface As Integer = Peak(form)
            Assert.Equal(64, surface)
            ' Layer 1: epsilon 2, 0.5 m thick, 4.72 ns two-way at 0.1 ns a sample.
            Assert.Equal(surface + 48, Peak(form, surface + 16))
            Assert.Equal(512, Field(form, "N_am"))
        End Using
    End Sub
End Class

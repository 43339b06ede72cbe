Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

Public Class FrmMainTests

    Private Class ResourceForm
        Inherits EmbeddedImageVB.frmMain

        Public Function Names() As String()
            Return GetEmbeddedResourceNames()
        End Function

        Public Function Stream(ByVal ResourceName As String) As System.IO.Stream
            Return GetEmbeddedResourceStream(ResourceName)
        End Function
    End Class

    <Fact>
    Public Sub ResourcesAreListedAndReadByExactName()
        Using form As New ResourceForm
            Assert.Contains("EmbeddedImageVB.logo.png", form.Names())
            Assert.Contains("EmbeddedImageVB.frmMain.resources", form.Names())
            Using logo As New Bitmap(form.Stream("EmbeddedImageVB.logo.png"))
                Assert.True(logo.Width > 0 AndAlso logo.Height > 0)
            End Using
            Assert.Null(form.Stream("embeddedimagevb.logo.png"))
        End Using
    End Sub

End Class

Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

Public Class FrmMainTests

    ''' <summary>
    ''' Derived form that wraps the base form's resource helpers in public members so the tests can
    ''' call them.
    ''' </summary>
    Private Class ResourceForm
        Inherits EmbeddedImageVB.frmMain

        Public Function Names() As String()
            Return GetEmbeddedResourceNames()
        End Function

        Public Function Stream(ByVal ResourceName As String) As System.IO.Stream
            Return GetEmbeddedResourceStream(ResourceName)
        End Function

        Public Sub ShowNames()
            ShowResourceNames()
        End Sub
    End Class

    <Fact>
    Public Sub ResourcesAreListedAndReadByExactName()
        Using form As New ResourceForm
            Assert.Contains("EmbeddedImageVB.logo.png", form.Names())
            Assert.Contains("EmbeddedImageVB.frmMain.resources", form.Names())
            Using logo As New Bitmap(form.Stream("EmbeddedImageVB.logo.png"))
                Assert.True(logo.Width > 0 AndAlso logo.Height > 0)
            End Using
            ' The assertion requires the name's case to match exactly: the same name in lowercase
            ' gives Nothing, not a stream.
            Assert.Null(form.Stream("embeddedimagevb.logo.png"))

            Dim shown As Boolean
            ' ShowNames is expected to open another window that blocks until closed, so a WinForms
            ' timer ticking every 300 ms closes every open form other than the test form and
            ' records that one appeared.
            Dim timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                        shown = True
                        box.Close()
                    Next
                End Sub
            timer.Start()
            form.ShowNames()
            ' The timer is stopped right after the window closes so it does not fire again later.
            timer.Stop()
            Assert.True(shown)
        End Using
    End Sub

    <Fact>
    Public Sub StartShowsNoticeThenLogoAtItsSize()
        Dim noticeCaption As String = Nothing
        Dim boxSize, imageSize As Size
        Dim timer As New Timer With {.Interval = 300}
        ' The first tick that finds a form other than the main form reads its caption and closes
        ' it. A later tick, once the main form is visible, records the picture box and image
        ' sizes, stops the timer and closes the main form.
        AddHandler timer.Tick,
            Sub()
                Dim forms = Application.OpenForms.Cast(Of Form)().ToList()
                Dim notice = forms.FirstOrDefault(Function(f) TypeOf f IsNot EmbeddedImageVB.frmMain)
                Dim main = forms.OfType(Of EmbeddedImageVB.frmMain)().FirstOrDefault()
                If notice IsNot Nothing Then
                    noticeCaption = notice.Text
                    notice.Close()
                ElseIf main IsNot Nothing AndAlso main.Visible Then
                    Dim box = CType(main.Controls("PictureBox1"), PictureBox)
                    boxSize = box.Size
                    If box.Image IsNot Nothing Then imageSize = box.Image.Size
                    timer.Stop()
                    main.Close()
                End If
            End Sub
        timer.Start()
        ' Start as the program does: its entry point runs My.MyApplication.
        GetType(EmbeddedImageVB.frmMain).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})

        ' The expected size is read straight from the embedded logo, and the picture box must have
        ' that same size.
        Using logo As New Bitmap(GetType(EmbeddedImageVB.frmMain).Assembly.GetManifestResourceStream("EmbeddedImageVB.logo.png"))
            Assert.Equal("http://www.unpackme.example/", noticeCaption)
            Assert.Equal(logo.Size, imageSize)
            Assert.Equal(logo.Size, boxSize)
        End Using
    End Sub

End Class

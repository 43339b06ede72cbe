Option Explicit On
Imports System.Reflection
Imports System.Windows.Forms


Namespace EmbeddedImageVB
Public Class frmMain

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Enums and Structures"

#End Region

#Region "Declarations and Properties"

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        ' Show a couple of the resources
        '

        '
        ' Image
        '
        Dim bmpLogo As Bitmap

        ' If the resource is missing, the stream is Nothing and the Bitmap constructor throws
        ' ArgumentException, which is caught here. In that case bmpLogo stays Nothing.
        Try
            '
            ' Create new resource name with namespace
            '
            Dim strResourceName As String = "EmbeddedImageVB.logo.png"

            '
            ' Attempt to get from executing assembly manifest
            '
            bmpLogo = New Bitmap(GetEmbeddedResourceStream(strResourceName))

        Catch oEx As ArgumentException

            MessageBox.Show(Me, "Oh! No! There was an error getting the resource.")

        End Try
        '
        ' Everything worked, set to the Picturebox we created
        '
        If bmpLogo IsNot Nothing Then
            ' The form is AutoSize with a zero client size, so sizing the picture box to the
            ' bitmap also sizes the window.
            With PictureBox1

                ' Set PictureBox to the height of the bitmap
                .Height = bmpLogo.Height
                ' Set PictureBox to the width of the bitmap
                .Width = bmpLogo.Width
                ' Set to the bitmap image
                .Image = bmpLogo

            End With
        End If

        ' This notice is shown whether or not the image loaded, and Load waits until it is closed.
        MessageBox.Show("Skater .NET Obfuscator (Light) 2.6 UnPackMe" & vbCrLf & _
                        "(.NET Compiled UnPackMe)" & vbCrLf & _
                        vbCrLf & _
                        "If you unpack it please write a tutorial and mail it to:" & vbCrLf & _
                        vbCrLf & _
                        "author@unpackme.example", _
        "http://www.unpackme.example/", _
        MessageBoxButtons.OK, _
        MessageBoxIcon.Exclamation)


    End Sub


#End Region

#Region "Protected Methods"

    ''' <summary>
    ''' The name is case-sensitive and must include the namespace prefix. An unknown name gives
    ''' Nothing rather than an error.
    ''' </summary>
    Protected Function GetEmbeddedResourceStream(ByVal ResourceName As String) As System.IO.Stream

        ' Note that the ResourceName must provide the
        ' "EmbeddedImageVB." prefix of the embedded resource.

        Return Assembly.GetExecutingAssembly.GetManifestResourceStream(ResourceName)

    End Function

    Protected Function GetEmbeddedResourceNames() As String()

        '
        ' ------------------------------------------
        ' Purpose:
        ' This function will return a string array of all the resources 
        '   currently embedded in the project.
        '
        ' The Assembly class from the System.Reflection Namespace represents an assembly, 
        ' which can be an executable or DLL file. It can be used to obtain information 
        ' about a given assembly, as well as to load and execute an assembly. 
        '   To initialize an Assembly object, define a variable of type Assembly and call 
        '   Assembly.GetExecutingAssembly(), which returns the assembly that is executing 
        '   (that is, the assembly that contains this code). For more information, see Assembly 
        '   Class, Assembly.GetExecutingAssembly(), and Assembly Object Operations.
        '
        ' ------------------------------------------

        Return Assembly.GetExecutingAssembly.GetManifestResourceNames

    End Function

    Protected Sub ShowResourceNames()

        Dim strResourceName As String
        Dim arrNames() As String

        ' Use GetEmbeddedResourceNames to get a String array
        arrNames = GetEmbeddedResourceNames()

        ' Use a StringBuilder to pretty up the list
        Dim oSB As New System.Text.StringBuilder(arrNames.GetUpperBound(0))

        ' Must loop through the Resource Names and rebuild the list
        For Each strResourceName In arrNames
            ' Each name ends with a line break, so the text has a trailing one.
            oSB.AppendFormat("{0}{1}", strResourceName, vbCrLf)
        Next

        ' Show the string in the StringBuilder
        MessageBox.Show(Me, oSB.ToString)

    End Sub

#End Region

End Class
End Namespace

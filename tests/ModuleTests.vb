Imports System.IO
Imports System.Web.UI.WebControls
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ModuleTests

    ''' <summary>
    ''' Builds an in-memory zip holding one entry, data.txt, encrypted with WinZip AES-256 under
    ''' Pass.
    ''' </summary>
    Private Shared Function Make_Zip(Text As String, Pass As String) As Byte()
        Using Zip As New Ionic.Zip.ZipFile()
            Zip.Password = Pass
            Zip.Encryption = Ionic.Zip.EncryptionAlgorithm.WinZipAes256
            Zip.AddEntry("data.txt", System.Text.Encoding.UTF8.GetBytes(Text))
            Using MS As New MemoryStream()
                Zip.Save(MS)
                Return MS.ToArray()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub UnZip_Reads_First_Entry_With_Right_Password_Only()
        Dim Dir As String = Path.GetTempPath()
        ' The directory handed to UnZip ends with a separator, whatever GetTempPath returns.
        If Not Dir.EndsWith(Path.DirectorySeparatorChar) Then Dir &= Path.DirectorySeparatorChar
        Dim Bytes As Byte() = Make_Zip("line one" & vbCrLf & "line two", "secret")

        ' vbNewLine is the same CR LF pair as vbCrLf, so the text must come back unchanged. A
        ' wrong password must give Nothing rather than throw.
        Assert.Equal("line one" & vbNewLine & "line two", Mdl_Web.UnZip(Bytes, "secret", Dir))
        Assert.Null(Mdl_Web.UnZip(Bytes, "wrong", Dir))
    End Sub

    ''' <summary>The box with the TextBox that its markup declares.</summary>
    Private Class Box_With_Text
        Inherits ESH_Textbox
        Public Sub New()
            ' The With block in the test runs after this constructor, so txt already exists when
            ' Noe_Text and Text are set.
            txt = New TextBox()
        End Sub
    End Class

    <Fact>
    Public Sub Multi_Line_Box_Is_Valid_Only_With_Text()
        Dim Box As New Box_With_Text With {.Noe_Text = ESH_Textbox.xNoe_Text._MultiLine, .Text = "سطر یک"}
        Assert.True(Box.Check_Validate())
        Box.Text = ""
        ' The same multi-line box flips to invalid once its text is empty.
        Assert.False(Box.Check_Validate())
    End Sub

    <Fact>
    Public Sub Check_User_Master_Only_For_Branch_1000()
        ' Only branch code 1000 counts as the master branch here, and 2000 does not.
        Assert.True(Mdl_Web.Check_User_Master(New ST_Shobe_Object With {.Code_Shobe = 1000}))
        Assert.False(Mdl_Web.Check_User_Master(New ST_Shobe_Object With {.Code_Shobe = 2000}))
    End Sub

End Class

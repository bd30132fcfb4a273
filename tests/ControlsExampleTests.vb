Imports System.Drawing
Imports System.IO
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

Public Class ControlsExampleTests

    ''' <summary>
    ''' Builds a blank 400 by 300 PNG in memory. The thumbnail checked below at 200 by 150 is half
    ''' of each side, so it keeps the picture's 4:3 shape.
    ''' </summary>
    Private Shared Function Picture() As Byte()
        Using Image As New Bitmap(400, 300), Stream As New MemoryStream()
            Image.Save(Stream, Imaging.ImageFormat.Png)
            Return Stream.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub Uploaded_Picture_Is_Saved_With_Its_Thumbnail_And_Shown()
        Dim Web As New Portal_Client
        ' Sign_In copies the captcha code that the login page shows into the entry box, so this
        ' login passes the captcha.
        Web.Sign_In("1", "admin1000")
        Web.Open("/Controls_Example.aspx")
        Assert.Contains("<option value=""2"">اصفهان</option>", Web.Html)
        ' Value_Of takes the input whose id ends with EO_Date1_txtSal, and only its first four
        ' characters, the year 1405, are checked.
        Assert.Equal("1405", Web.Value_Of("EO_Date1_txtSal").Substring(0, 4))

        ' Post_File sends the form as multipart data with the file under the input name ending in
        ' $RadAsyncUpload1. The cmdCheck value makes the server see that button pressed.
        Web.Post_File(New Dictionary(Of String, String) From {{"cmdCheck", "بررسی و ذخیره"}}, "RadAsyncUpload1", "photo.png", Picture())
        ' A failed match gives an empty group, so the NotEqual below is what proves that a save
        ' message appeared.
        Dim Code As String = Regex.Match(Web.Text, "تصویر ذخیره شد: (\S+)").Groups(1).Value
        Assert.NotEqual("", Code)
        Assert.Contains("UploadPic/image/" & Code & ".jpg", Regex.Match(Web.Html, "<img[^>]*ESH_Image1_Image1[^>]*>").Value)

        ' A fresh HttpClient has none of the sign-in cookies, so both files must be reachable
        ' without a session.
        Using Client As New HttpClient()
            Dim Image_Reply = Client.GetAsync(Portal_Client.Base & "/UploadPic/image/" & Code & ".jpg").Result
            Dim Thumb_Reply = Client.GetAsync(Portal_Client.Base & "/UploadPic/thumb/" & Code & ".jpg").Result
            Assert.True(Image_Reply.IsSuccessStatusCode)
            Assert.True(Thumb_Reply.IsSuccessStatusCode)
            Using Thumb As Image = Image.FromStream(Thumb_Reply.Content.ReadAsStreamAsync().Result)
                Assert.Equal(200, Thumb.Width)
                Assert.Equal(150, Thumb.Height)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Button_Without_An_Upload_Saves_Nothing()
        Dim Web As New Portal_Client
        Web.Sign_In("1", "admin1000")
        Web.Open("/Controls_Example.aspx")
        ' Post sends URL-encoded fields with no file part, so the upload control finds no posted
        ' file and raises no FileUploaded.
        Web.Post(New Dictionary(Of String, String) From {{"cmdCheck", "بررسی و ذخیره"}})
        Assert.Contains("تصویری برای ذخیره نیست", Web.Text)
        Assert.DoesNotContain("UploadPic/image", Web.Html)
    End Sub

End Class

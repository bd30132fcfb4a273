' Lets a user upload a picture, preview it, and later store it under a code the caller chooses. An
' upload is first saved to the tmp folder under a random-prefixed name, and that name is
' remembered in a tmpname attribute on Image1. Save then moves the file into the image folder as
' code.jpg and can write a thumbnail. Load_Pic shows a stored picture or the no-picture
' placeholder. The three folders are created on each load when missing.
Imports Telerik.Web.UI
Imports System.IO
Imports System.Web
Imports Microsoft.VisualBasic

Public Class Pic_Load
    Inherits System.Web.UI.UserControl
    Dim xDir_Image As String = "~/UploadPic/image/"
    Dim xDir_thumb As String = "~/UploadPic/thumb/"
    Dim xDir_tmp As String = "~/UploadPic/tmp/"
    Dim xIS_Create_thumb As Boolean
    Dim xDisabled As Boolean = False

    Private Function NoPic_Url() As String
        Return "~/Images/nopic.jpg"
    End Function
    ''' <summary>
    ''' Fills in the placeholder only when markup set no image, so a configured ImageUrl is kept.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        If Image1.ImageUrl = Nothing Then
            Image1.ImageUrl = NoPic_Url()
        End If

    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With On Error Resume Next, a failure to create one folder is ignored and the next check
        ' still runs.
        On Error Resume Next
        If Not Directory.Exists(HttpContext.Current.Server.MapPath(xDir_tmp)) Then
            Directory.CreateDirectory(HttpContext.Current.Server.MapPath(xDir_tmp))
        End If
        If Not Directory.Exists(HttpContext.Current.Server.MapPath(xDir_Image)) Then
            Directory.CreateDirectory(HttpContext.Current.Server.MapPath(xDir_Image))
        End If
        If Not Directory.Exists(HttpContext.Current.Server.MapPath(xDir_thumb)) Then
            Directory.CreateDirectory(HttpContext.Current.Server.MapPath(xDir_thumb))
        End If
    End Sub
    Protected Sub cmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Image1.ImageUrl = NoPic_Url()
    End Sub
    Public Property Disabled As Boolean
        Get
            Return xDisabled

        End Get
        Set(value As Boolean)
            ' Any assignment hides the clear button. The uploader is hidden only when value is
            ' True.
            cmdClear.Visible = False
            RadAsyncUpload1.Visible = Not value
            xDisabled = value

        End Set
    End Property
    Public Property IS_Create_thumb As Boolean
        Get
            Return xIS_Create_thumb

        End Get
        Set(value As Boolean)
            xIS_Create_thumb = value

        End Set
    End Property


    Public Property Dir_Image As String
        Get
            Return Me.xDir_Image

        End Get
        Set(value As String)
            Me.xDir_Image = value

        End Set
    End Property

    Public Property Dir_thumb As String
        Get
            Return Me.xDir_thumb

        End Get
        Set(value As String)
            Me.xDir_thumb = value

        End Set
    End Property

    Public Property Dir_tmp As String
        Get
            Return Me.xDir_tmp

        End Get
        Set(value As String)
            Me.xDir_tmp = value

        End Set
    End Property


    Public Property Caption As String
        Get
            Return Me.lblCaption.Text

        End Get
        Set(value As String)
            Me.lblCaption.Text = value

        End Set
    End Property


    Public Sub RadAsyncUpload1_FileUploaded(ByVal sender As Object, ByVal e As FileUploadedEventArgs) Handles RadAsyncUpload1.FileUploaded
        Randomize()
        ' Rnd() is scaled and rounded to give a prefix from 0 to 10000000, so "photo.png" might
        ' become "4821937_photo.jpg". The extension is always replaced with .jpg.
        Dim sFileName As String = Math.Round(Rnd() * 10000000.0!, 0) & "_" & Path.GetFileNameWithoutExtension(e.File.FileName) & ".jpg"
        e.File.SaveAs(HttpContext.Current.Server.MapPath(xDir_tmp) & sFileName)
        Image1.ImageUrl = xDir_tmp & sFileName
        ' Save reads this attribute to find the temporary file.
        Image1.Attributes.Add("tmpname", sFileName)
    End Sub

    Public Function Save(ByVal Code_Pic As String) As Boolean

        Dim tmpname As String
        tmpname = Image1.Attributes.Item("tmpname")
        ' If Image1 has no recorded upload, there is nothing to move.
        If tmpname = Nothing Then
            Return False
        End If
        Try

            ' File.Move throws if the destination already exists or the tmp file is missing.
            ' Either case reaches the catch and returns False.
            System.IO.File.Move(HttpContext.Current.Server.MapPath(xDir_tmp) & tmpname, HttpContext.Current.Server.MapPath(xDir_Image) & Code_Pic & ".jpg")
            If IS_Create_thumb Then
                ' Save does not check the thumbnail's result, so it can return True even when no
                ' thumbnail was written.
                Save_Thumb(xDir_Image, Code_Pic & ".jpg", 200)
            End If
            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

    Public Function Load_Pic(ByVal Code_Pic As String) As Boolean
        Dim xImg As String = xDir_Image & Code_Pic & ".jpg"
        If File.Exists(HttpContext.Current.Server.MapPath(xImg)) Then
            Image1.ImageUrl = xImg
            Return True
        Else
            Image1.ImageUrl = NoPic_Url()
            Return False

        End If


    End Function
    ''' <summary>
    ''' Reads from path plus filename but always writes to the Dir_thumb folder under the same name.
    ''' Height is scaled by the width ratio: an 800 by 600 image at width 200 gives 600 / (800 /
    ''' 200) = 150. An unreadable file, or a size outside the Int16 range, reaches the catch and
    ''' returns False.
    ''' </summary>
    Public Function Save_Thumb(ByVal path As String, ByVal filename As String, Optional ByVal widthT As Integer = 200) As Boolean
        Save_Thumb = True
        If Not path.EndsWith("/") Then path += "/"
        Dim sSavePath As String = HttpContext.Current.Server.MapPath(path) + filename
        Dim img As Drawing.Image
        Try
            img = Drawing.Image.FromFile(sSavePath)
            Dim width As Int16 = CShort(widthT)
            Dim height As Int16 = CShort(img.Height / (img.Width / width))
            Dim imgThumb As Drawing.Image
            imgThumb = img.GetThumbnailImage(width, height, Nothing, IntPtr.Zero)
            imgThumb.Save(HttpContext.Current.Server.MapPath(xDir_thumb & filename), Drawing.Imaging.ImageFormat.Jpeg)
            img.Dispose()
            imgThumb.Dispose()
        Catch ex As Exception
            If img IsNot Nothing Then img.Dispose()
            Return False
        End Try

    End Function

End Class

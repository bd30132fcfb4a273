' Stand-in for Telerik's RadAsyncUpload (commercial, not served): a plain file input that raises
' FileUploaded on a postback that carries a file.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Class UploadedFile
        Private ReadOnly Posted As HttpPostedFile

        Public Sub New(Posted As HttpPostedFile)
            Me.Posted = Posted
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return Posted.FileName
            End Get
        End Property

        Public Sub SaveAs(FileName As String)
            Posted.SaveAs(FileName)
        End Sub
    End Class

    Public Class FileUploadedEventArgs
        Inherits EventArgs

        Public Sub New(File As UploadedFile)
            Me.File = File
        End Sub

        Public ReadOnly Property File As UploadedFile
    End Class

    Public Class RadAsyncUpload
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Event FileUploaded(sender As Object, e As FileUploadedEventArgs)

        Private Posted As HttpPostedFile

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            Page.RegisterRequiresPostBack(Me)
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            If Page.Form IsNot Nothing Then Page.Form.Enctype = "multipart/form-data"
        End Sub

        Public Function LoadPostData(postDataKey As String, postCollection As Collections.Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Posted = Page.Request.Files(UniqueID)
            Return Posted IsNot Nothing AndAlso Posted.ContentLength > 0
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent FileUploaded(Me, New FileUploadedEventArgs(New UploadedFile(Posted)))
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            ' This is a plain file input sent with the form, whereas the library's control uploads
            ' each file asynchronously to a temporary folder before the postback.
            writer.Write("<input type=""file"" id=""" & ClientID & """ name=""" & UniqueID & """ accept=""image/*"" />")
        End Sub

    End Class

End Namespace

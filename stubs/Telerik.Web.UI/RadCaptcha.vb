' Stand-in for Telerik's RadCaptcha (commercial, not served): draws a random code, shows it as
' text beside an entry box, and as a validator of the page checks the entry against it.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Class CaptchaImage
        Public Property Text As String
    End Class

    Public Class RadCaptcha
        Inherits WebControl
        Implements IValidator

        Private Shared ReadOnly Rand As New Random()
        Private ReadOnly xCaptchaImage As New CaptchaImage
        Private xIsValid As Boolean = True

        Public Property ErrorMessage As String = "کد امنیتی اشتباه است" Implements IValidator.ErrorMessage

        Public Property IsValid As Boolean Implements IValidator.IsValid
            Get
                Return xIsValid
            End Get
            Set(value As Boolean)
                xIsValid = value
            End Set
        End Property

        ''' <summary>The code shown with the last response, kept in the session across the postback.</summary>
        Public ReadOnly Property CaptchaImage As CaptchaImage
            Get
                If xCaptchaImage.Text Is Nothing Then xCaptchaImage.Text = CStr(Page.Session(Session_Key))
                Return xCaptchaImage
            End Get
        End Property

        Private ReadOnly Property Session_Key As String
            Get
                Return "RadCaptcha_" & UniqueID
            End Get
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            Page.Validators.Add(Me)
        End Sub

        Protected Overrides Sub OnUnload(e As EventArgs)
            Page.Validators.Remove(Me)
            MyBase.OnUnload(e)
        End Sub

        Public Sub Validate() Implements IValidator.Validate
            Dim Entry As String = Page.Request.Form(UniqueID)
            xIsValid = CaptchaImage.Text IsNot Nothing AndAlso String.Equals(Entry, CaptchaImage.Text, StringComparison.OrdinalIgnoreCase)
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            Const Letters As String = "ABCDEFGHJKLMNPQRSTUVWXYZ23456789"
            Dim Code As String = ""
            SyncLock Rand
                For I As Integer = 1 To 5
                    Code &= Letters(Rand.Next(Letters.Length))
                Next
            End SyncLock
            xCaptchaImage.Text = Code
            Page.Session(Session_Key) = Code
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<span id=""" & ClientID & """ class=""captcha"">")
            ' The code is written here as plain text, which the library draws as an image instead.
            writer.Write("<span class=""captcha-code"" dir=""ltr"">" & xCaptchaImage.Text & "</span> ")
            writer.Write("<input type=""text"" name=""" & UniqueID & """ autocomplete=""off"" />")
            If Not xIsValid Then writer.Write(" <span class=""captcha-error"">" & ErrorMessage & "</span>")
            writer.Write("</span>")
        End Sub

    End Class

End Namespace

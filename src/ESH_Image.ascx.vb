''' <summary>
''' Shows an image that is hidden whenever its URL is empty, both at init and each time ImageUrl is
''' set, and copies that URL to a second image element. Init stores the client ID of bigimage in a
''' data-bigimage attribute so client script can find the larger view. MaxHeight and MaxWidth are
''' kept as pixel CSS values and read back with Val, so "120px" returns 120. Disabled and Caption
''' are plain stored values.
''' </summary>
Public Class ESH_Image
    Inherits System.Web.UI.UserControl

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        Image1.Attributes.Add("data-bigimage", bigimage.ClientID)
        If Image1.ImageUrl = Nothing Then
            Image1.Visible = False
        Else
            Image1.Visible = True
        End If
    End Sub
    Public Property MaxHeight() As Integer
        Get
            Return Val(Image1.Style("max-height"))
        End Get
        Set(ByVal value As Integer)
            Me.Image1.Style("max-height") = value & "px"
        End Set
    End Property

    Public Property MaxWidth() As Integer
        Get
            Return Val(Image1.Style("max-width"))
        End Get
        Set(ByVal value As Integer)
            Me.Image1.Style("max-width") = value & "px"
        End Set
    End Property
    Private xDisabled As Boolean = False
    Public Property Disabled() As Boolean
        Get
            Return xDisabled
        End Get
        Set(ByVal value As Boolean)
            xDisabled = value
        End Set
    End Property
    Public Property ImageUrl() As String
        Get
            Return Image1.ImageUrl
        End Get
        Set(ByVal value As String)
            Image1.ImageUrl = value
            If Image1.ImageUrl = Nothing Then
                Image1.Visible = False
            Else
                Image1.Visible = True
            End If
            Image2.Src = value
        End Set
    End Property
    Private P_Caption As String
    Public Property Caption As String
        Get
            Return P_Caption
        End Get
        Set(ByVal value As String)
            P_Caption = value
        End Set
    End Property

End Class

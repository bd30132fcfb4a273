' Wraps one TextBox whose input kind, set through Noe_Text, decides how Text is read back and how
' Check_Validate judges it. Layout and behavior properties pass straight through to the inner txt,
' and its TextChanged is re-raised as this control's own event. Text_Org and VAL_Text return the
' raw and Val-parsed input whatever the kind.
Imports System.Web.UI.WebControls

Public Class ESH_Textbox
    Inherits System.Web.UI.UserControl
    Public Event TextChanged(sender As Object, e As EventArgs)
    Public Enum xNoe_Text
        _String = 1
        _Num = 2
        _Num_Ashar = 3
        _Pass = 4
        _MultiLine = 5
        _Num_Adad = 6
        _Num_Ashar_Adad = 7

    End Enum
    ''' <summary>
    ''' Setting a kind writes its numeric value as data-noe, so _Num_Adad gives data-noe="6". Only
    ''' _Pass and _MultiLine change TextMode, so switching to another kind afterwards keeps the
    ''' earlier mode.
    ''' </summary>
    Public Property Noe_Text As xNoe_Text
        Set(value As xNoe_Text)
            txt.Attributes.Add("data-noe", CStr(value))
            zNoe_Text = value
            If value = xNoe_Text._Pass Then
                Me.txt.TextMode = TextBoxMode.Password
            End If
            If value = xNoe_Text._MultiLine Then
                Me.txt.TextMode = TextBoxMode.MultiLine
            End If

        End Set
        Get
            Return zNoe_Text
        End Get
    End Property

    ''' <summary>
    ''' Starts at 0, which matches no member, so an unset control returns raw text from Text and
    ''' always fails Check_Validate.
    ''' </summary>
    Dim zNoe_Text As xNoe_Text
    Public Property Width As Unit
        Set(value As Unit)
            txt.Width = value
        End Set
        Get
            Return txt.Width
        End Get
    End Property
    Public Property Height As Unit
        Set(value As Unit)
            txt.Height = value
        End Set
        Get
            Return txt.Height
        End Get
    End Property
    Public Property MaxLength As Integer
        Set(value As Integer)
            txt.MaxLength = value
        End Set
        Get
            Return txt.MaxLength
        End Get
    End Property
    Public Property AutoPostBack As Boolean
        Set(value As Boolean)
            txt.AutoPostBack = value
        End Set
        Get
            Return txt.AutoPostBack
        End Get
    End Property
    Public Property Enabled As Boolean
        Set(value As Boolean)
            txt.Enabled = value
        End Set
        Get
            Return txt.Enabled
        End Get
    End Property
    ''' <summary>
    ''' Numeric kinds return Val's result as a string, so "12abc" reads as "12" and "abc" as "0".
    ''' The digit-only kinds keep just digits, plus the dot for _Num_Ashar_Adad, so "1,234.5" reads
    ''' as "12345" or "1234.5".
    ''' </summary>
    Public Property Text As String
        Get
            Select Case Me.Noe_Text
                Case xNoe_Text._Num, xNoe_Text._Num_Ashar
                    Return Val(txt.Text)
                Case xNoe_Text._Num_Adad
                    Return Extract_Number()
                Case xNoe_Text._Num_Ashar_Adad
                    Return Extract_Number(".")
                Case xNoe_Text._String
                    Return ERP.Public.Public_Main.PM_Clear_Text(txt.Text)
                Case Else
                    Return txt.Text
            End Select

        End Get
        Set(value As String)
            txt.Text = value
        End Set
    End Property
    Function Text_Org() As String
        Return txt.Text
    End Function
    Function VAL_Text() As Double
        Return Val(txt.Text)
    End Function
    ''' <summary>
    ''' Clears the warning placeholder and red background first, so a field that failed earlier
    ''' looks normal once it passes. Numeric kinds need Val above zero, so "0" or "-3" fail. Text
    ''' kinds only need non-empty text.
    ''' </summary>
    Function Check_Validate() As Boolean
        txt.Attributes("PlaceHolder") = ""
        txt.Style("background-color") = "white"
        Select Case Me.Noe_Text
            Case xNoe_Text._Num, xNoe_Text._Num_Adad, xNoe_Text._Num_Ashar, xNoe_Text._Num_Ashar_Adad
                If Val(txt.Text) > 0 Then
                    Return True
                End If

            Case xNoe_Text._String, xNoe_Text._Pass, xNoe_Text._MultiLine
                If txt.Text <> "" Then
                    Return True
                End If
        End Select
        txt.Attributes("PlaceHolder") = "لطفا اطلاعات را کامل کنید ..."
        txt.Style("background-color") = "red"
        Return False

    End Function
    ''' <summary>
    ''' Walks the text one character at a time. It keeps characters equal to Char_Valid and single
    ''' characters that CDbl and Val read as the same number, such as ASCII digits, and drops
    ''' everything else.
    ''' </summary>
    Function Extract_Number(Optional Char_Valid As String = Nothing) As String
        Dim xR As String = ""
        Dim vC As String
        For i As Integer = 0 To txt.Text.Length - 1
            vC = Mid(txt.Text, i + 1, 1)
            If vC = Char_Valid Then
                xR = xR & Trim(vC)

            ElseIf IsNumeric(vC) AndAlso CDbl(vC) = Val(vC) Then
                xR = xR & Val(vC)
            End If
        Next
        Return xR
    End Function


    Public Property TextMode As TextBoxMode
        Set(value As TextBoxMode)
            txt.TextMode = value
        End Set
        Get
            Return txt.TextMode
        End Get
    End Property


    ''' <summary>
    ''' Re-raises with the inner TextBox as sender, so handlers receive txt rather than this
    ''' control.
    ''' </summary>
    Protected Sub txt_TextChanged(sender As Object, e As EventArgs) Handles txt.TextChanged
        RaiseEvent TextChanged(sender, e)
    End Sub
End Class

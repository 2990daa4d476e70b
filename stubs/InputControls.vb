' Stand-in for the outside input controls (GarrolioTextBoxEx, GarrolioCombBoxEx, WakoTextBoxEx,
' WakoCombBoxEx) that the forms' designers create: a TextBox or ComboBox whose back colour is
' OnBackColor while it has the focus and OutBackColor otherwise. The text box gives its line
' breaks as CRLF, as the callers expect (Mono's TextBox gives LF where the user pressed Enter).

Namespace GarrolioTextBoxEx
    Public Class GarrolioTextBoxEx
        Inherits TextBox

        Public Property OnBackColor As Color
        Public Property OutBackColor As Color

        Public Overrides Property Text As String
            Get
                Return MyBase.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

Namespace GarrolioCombBoxEx
    Public Class GarrolioComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As Color
        Public Property OutBackColor As Color

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

Namespace WakoTextBoxEx
    Public Class WakoTextBoxEx
        Inherits GarrolioTextBoxEx.GarrolioTextBoxEx
    End Class
End Namespace

Namespace WakoCombBoxEx
    Public Class WakoComboBoxEx
        Inherits GarrolioCombBoxEx.GarrolioComboBoxEx
    End Class
End Namespace

' Stand-in for the outside input controls (GarrolioTextBoxEx, GarrolioCombBoxEx, WakoTextBoxEx,
' WakoCombBoxEx) that the forms' designers create: a TextBox or ComboBox whose back colour is
' OnBackColor while it has the focus and OutBackColor otherwise.

Namespace GarrolioTextBoxEx
    Public Class GarrolioTextBoxEx
        Inherits TextBox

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

' Stand-in for the maker's input-control library, which can't be had: a TextBox, ComboBox and
' DateTimePicker that take OnBackColor while they have the focus and OutBackColor when they lose it.
' The Wako names are the same controls under another name.

Namespace GarrolioTextBoxEx
    Public Class GarrolioTextBoxEx
        Inherits TextBox
        Public Property OnBackColor As Color = Color.LemonChiffon
        Public Property OutBackColor As Color = Color.White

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
        Public Property OnBackColor As Color = Color.LemonChiffon
        Public Property OutBackColor As Color = Color.White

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

Namespace GarrolioDateTimePicker
    Public Class GarrolioDateTimePicker
        Inherits DateTimePicker
        Public Property OnBackColor As Color = Color.LemonChiffon
        Public Property OutBackColor As Color = Color.White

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

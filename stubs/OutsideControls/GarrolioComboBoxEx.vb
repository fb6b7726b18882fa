' Stand-in for the outside GarrolioComboBoxEx control, which no registry serves:
' a ComboBox that shows OnBackColor while it has the focus and OutBackColor once it loses it.
Namespace GarrolioCombBoxEx
    Public Class GarrolioComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As Color
        Public Property OutBackColor As Color

        '---------------------------------------------------------------------------------
        '   フォーカス取得
        '---------------------------------------------------------------------------------
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            Me.BackColor = Me.OnBackColor
            MyBase.OnEnter(e)
        End Sub
        '---------------------------------------------------------------------------------
        '   フォーカス喪失
        '---------------------------------------------------------------------------------
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Me.BackColor = Me.OutBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

Namespace Global.GARVOVAN.ComponentLib

''' <summary>
''' A text box that shows a negative number in NegativeColor (Color.Empty: no change of color).
''' </summary>
Public Class EnhancedTextBox
    Inherits TextBox

    ''' <summary>
    ''' Empty means no color change; any other color turns the text that color while it parses as a
    ''' number below zero.
    ''' </summary>
    Private m_clrNegative As Color = Color.Empty
    ''' <summary>
    ''' ForeColor saved before the negative color was applied, or Empty when none is saved. It is
    ''' captured once and restored once, so repeated negative texts keep the true original.
    ''' </summary>
    Private m_clrNormal As Color = Color.Empty

    Public Property NegativeColor() As Color
        Get
            Return m_clrNegative
        End Get
        Set(ByVal value As Color)
            m_clrNegative = value
            p_ApplyColor()
        End Set
    End Property

    ''' <summary>
    ''' The color is set before the base call raises TextChanged, so handlers already see the
    ''' updated ForeColor.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        p_ApplyColor()
        MyBase.OnTextChanged(e)
    End Sub

    Private Sub p_ApplyColor()
        Dim decValue As Decimal
        ' For example, "-3.5" parses to -3.5 and gives True; "abc", "0" or an Empty NegativeColor
        ' give False.
        Dim bolNegative As Boolean = Not m_clrNegative.IsEmpty AndAlso Decimal.TryParse(Me.Text, decValue) AndAlso decValue < 0

        If bolNegative Then
            If m_clrNormal.IsEmpty Then m_clrNormal = Me.ForeColor
            Me.ForeColor = m_clrNegative
        ElseIf Not m_clrNormal.IsEmpty Then
            Me.ForeColor = m_clrNormal
            m_clrNormal = Color.Empty
        End If
    End Sub

End Class

End Namespace

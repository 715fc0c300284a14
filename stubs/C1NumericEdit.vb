' Stand-in for the ComponentOne C1Input numeric edit box, which cannot be had here: a text box
' whose Value is the number it shows.

Namespace C1.Win.C1Input

    Public Class C1NumericEdit
        Inherits TextBox
        Implements ISupportInitialize

        Private decValue As Decimal

        Public Property Increment As Decimal = 1D
        Public Property CalculatorButtonStyle As FlatStyle

        ''' <summary>
        ''' A Decimal: the number typed in the box, or the last one while the text is no number.
        ''' </summary>
        Public Property Value As Object
            Get
                Dim decTyped As Decimal
                If Decimal.TryParse(Text, decTyped) Then decValue = decTyped
                Return decValue
            End Get
            Set(ByVal newValue As Object)
                decValue = Convert.ToDecimal(newValue)
                Text = decValue.ToString()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

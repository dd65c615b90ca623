Namespace Matrix

    Public Module Estrazioni

        ''' <summary>
        ''' Random pick that does not repeat on one sheet: returns a whole number from min to max - 1
        ''' whose flag is still False, and sets that flag True. The flags must have a slot for every
        ''' number up to max - 1.
        ''' </summary>
        Public Function Rmnd(ByVal min As Integer, ByVal max As Integer, ByVal flags() As Boolean) As Integer
            Dim numero As Integer
            Do
                numero = min + CInt(Int(Rnd() * (max - min)))
            Loop While flags(numero)
            flags(numero) = True
            Return numero
        End Function

    End Module

End Namespace

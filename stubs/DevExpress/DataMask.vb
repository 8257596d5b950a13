' Stands in for DevExpress WinForms (DevExpress.Data.Mask): the mask settings that the designers store on editors.
Namespace DevExpress.Data.Mask
    Partial Public Class NumericMaskManager
    End Class
End Namespace

Namespace DevExpress.Data.Mask.Internal
    Partial Public Class MaskSettings(Of T)
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public Sub [Set](name As String, value As Object)
            _values(name) = value
        End Sub
        Public Function [Get](name As String) As Object
            Dim v As Object = Nothing
            _values.TryGetValue(name, v)
            Return v
        End Function
    End Class
End Namespace

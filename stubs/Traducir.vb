' Stand-in for Traducir. VisorCocina hides these texts (queries, column names, labels) behind
' numbers. They are not decoded here: every call raises an exception saying that text N is hidden.
Public Class Traducir
    Public Shared Function traducir(numero As Integer) As String
        Throw New NotSupportedException("El texto " & numero & " está oculto: Traducir no lo descifra.")
    End Function
End Class

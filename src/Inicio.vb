''' <summary>
''' Start: no argument or a table opens the table's order lines; "consulta [table]" opens the
''' table's ticket; "presupuesto" opens the budget.
''' </summary>
Module Inicio
    Sub Main(ByVal args() As String)
        If args.Length > 0 AndAlso args(0) = "presupuesto" Then
            Application.Run(New presupuesto)
        ElseIf args.Length > 0 AndAlso args(0) = "consulta" Then
            Dim consulta As New ConsultaComanda
            consulta.Inicia(If(args.Length > 1, args(1), ""))
            Application.Run(consulta)
        Else
            Dim partidas As New PartidasComanda
            partidas.Inicia(If(args.Length > 0, args(0), ""))
        End If
    End Sub
End Module

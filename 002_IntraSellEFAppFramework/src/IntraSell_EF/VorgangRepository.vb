Imports Microsoft.EntityFrameworkCore

Namespace Global.IntraSell_EF
    Public Module VorgangRepository
        ''' <summary>The order with its lines and customer; Nothing when it does not exist.</summary>
        Public Function LadeVorgang(ctx As IntraSellContext, typ As String, nummer As Integer) As Vorgang
            Return ctx.Vorgaenge.Include(Function(v) v.Positionen).Include(Function(v) v.Kunde).
                SingleOrDefault(Function(v) v.Typ.Equals(typ) AndAlso v.Nummer = nummer)
        End Function

        ''' <summary>All orders with their customers, newest first.</summary>
        Public Function ListVorgang(ctx As IntraSellContext) As IQueryable(Of Vorgang)
            Return ctx.Vorgaenge.Include(Function(v) v.Kunde).OrderByDescending(Function(v) v.Datum)
        End Function
    End Module
End Namespace

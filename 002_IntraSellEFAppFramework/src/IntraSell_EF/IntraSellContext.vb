Imports Microsoft.EntityFrameworkCore

Namespace Global.IntraSell_EF
    ''' <summary>The IntraSell database through EF Core (MySQL/MariaDB via Pomelo).</summary>
    Public Class IntraSellContext
        Inherits DbContext

        ''' <summary>
        ''' This value is kept for OnConfiguring, which EF runs for this instance instead of taking
        ''' options from outside.
        ''' </summary>
        Private ReadOnly connString As String

        Public Sub New(connString As String)
            Me.connString = connString
        End Sub

        Public Property Artikeln As DbSet(Of Artikel)
        Public Property ArtikelKategorien As DbSet(Of ArtikelKategorie)
        Public Property Vars As DbSet(Of Vars)
        Public Property Vorgaenge As DbSet(Of Vorgang)

        Protected Overrides Sub OnConfiguring(optionsBuilder As DbContextOptionsBuilder)
            ' Each context opens its own connection from connString; it does not share
            ' FunctionsDB.CurrentDB.
            optionsBuilder.UseMySql(connString)
        End Sub

        Protected Overrides Sub OnModelCreating(modelBuilder As ModelBuilder)
            ' An order is identified by the pair (Typ, Nummer), so the same Nummer may occur under
            ' different Typ values.
            modelBuilder.Entity(Of Vorgang)().HasKey(Function(v) New With {v.Typ, v.Nummer})
            ' Id needs to be unique only within one order, because Typ and Nummer complete the
            ' line's key.
            modelBuilder.Entity(Of VorgangArtikel)().HasKey(Function(a) New With {a.Typ, a.Nummer, a.Id})
            ' WithOne() has no back navigation on VorgangArtikel. The foreign key (Typ, Nummer)
            ' must list its parts in the same order as Vorgang's key.
            modelBuilder.Entity(Of Vorgang)().HasMany(Function(v) v.Positionen).WithOne().HasForeignKey(Function(a) New With {a.Typ, a.Nummer})
        End Sub
    End Class
End Namespace

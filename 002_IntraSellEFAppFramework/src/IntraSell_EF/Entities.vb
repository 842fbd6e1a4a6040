Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

Namespace Global.IntraSell_EF
    <Table("grartikel")>
    Public Class Artikel
        <Key>
        Public Property ArtNr As Integer
        Public Property ArtKatNr As Integer?
        Public Property Bezeichnung As String
        ''' <summary>
        ''' PreisNetto maps to the column PreisATS, so raw SQL and column lists must use PreisATS;
        ''' LINQ queries use the property name.
        ''' </summary>
        <Column("PreisATS")>
        Public Property PreisNetto As Decimal?
        ''' <summary>
        ''' PreisBrutto likewise lives in the column PreisATS_Brutto.
        ''' </summary>
        <Column("PreisATS_Brutto")>
        Public Property PreisBrutto As Decimal?
        Public Property MWST As Integer
        Public Property Gewicht As Decimal?
        Public Property ProduktAktiv As Boolean
        Public Property ProduktAktivOnline As Boolean
        Public Property Picture As String
        Public Property Modifikationen As String

        ''' <summary>
        ''' Kategorie is joined through the nullable ArtKatNr. An article with ArtKatNr NULL has no
        ''' category, and a query without Include(Kategorie) leaves this navigation Nothing.
        ''' </summary>
        <ForeignKey("ArtKatNr")>
        Public Property Kategorie As ArtikelKategorie

        ''' <summary>Name of the article's category, once the categories are loaded.</summary>
        <NotMapped>
        Public ReadOnly Property KategorieName As String
            Get
                ' The null-conditional makes KategorieName return Nothing instead of throwing when
                ' Kategorie is not set.
                Return Kategorie?.Name
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The table name contains a hyphen; the attribute lets EF quote it as given.
    ''' </summary>
    <Table("grartikel-kategorien")>
    Public Class ArtikelKategorie
        <Key>
        Public Property ArtKatNr As Integer
        Public Property Name As String
    End Class

    ''' <summary>
    ''' Vars has no Key attribute; EF Core's convention takes the property named Id as its key.
    ''' </summary>
    <Table("vars")>
    Public Class Vars
        Public Property Id As Integer
        Public Property Name As String
        Public Property Wert As String
    End Class

    ''' <summary>An order (key Typ and Nummer) with its customer and lines.</summary>
    <Table("buchvorgang")>
    Public Class Vorgang
        ''' <summary>
        ''' Neither Typ nor Nummer carries a Key attribute; the composite key is declared in
        ''' IntraSellContext.OnModelCreating.
        ''' </summary>
        Public Property Typ As String
        Public Property Nummer As Integer
        Public Property Datum As Date?
        Public Property SummeBrutto As Decimal?
        Public Property KundNr As Integer?

        ''' <summary>
        ''' Kunde is loaded only through Include, as LadeVorgang and ListVorgang do; a NULL KundNr
        ''' leaves it Nothing.
        ''' </summary>
        <ForeignKey("KundNr")>
        Public Property Kunde As Kunde
        ''' <summary>
        ''' Initialised to an empty list, so a new Vorgang or one loaded without Include(Positionen)
        ''' has no lines rather than Nothing.
        ''' </summary>
        Public Property Positionen As New List(Of VorgangArtikel)

        ''' <summary>The lines under the name the Vorgang form's designer binds.</summary>
        <NotMapped>
        Public ReadOnly Property Artikeln As List(Of VorgangArtikel)
            Get
                ' Returns the same list instance, so changes made through Artikeln are changes to
                ' Positionen.
                Return Positionen
            End Get
        End Property
    End Class

    ''' <summary>A line of an order; Id counts the lines within it.</summary>
    <Table("buchvorgang-artikel")>
    Public Class VorgangArtikel
        ''' <summary>
        ''' With Typ and Nummer, Id forms the line's key; Typ and Nummer also hold the foreign key
        ''' to the owning Vorgang.
        ''' </summary>
        Public Property Id As Integer
        Public Property Typ As String
        Public Property Nummer As Integer
        Public Property ArtNr As Integer?
        Public Property Bezeichnung As String
        Public Property Stk As Decimal?
        Public Property Preis_Brutto As Decimal?
        Public Property MWST As Integer?
    End Class

    ''' <summary>The customer of an order (ofadressen), shown by name.</summary>
    <Table("ofadressen")>
    Public Class Kunde
        <Key>
        Public Property IDNR As Integer
        Public Property Firma As String
        Public Property Vorname As String
        Public Property Name As String

        Public Overrides Function ToString() As String
            ' If Firma is empty, the name is built from the parts and trimmed. For example,
            ' Vorname "A" and Name "B" give "A B", and Vorname Nothing with Name "B" gives "B". A
            ' non-empty Firma wins over the person's name.
            Return If(String.IsNullOrEmpty(Firma), (Vorname & " " & Name).Trim(), Firma)
        End Function
    End Class
End Namespace

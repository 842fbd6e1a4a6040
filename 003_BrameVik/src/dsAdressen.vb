Imports MySql.Data.MySqlClient

''' <summary>
''' The customer tables that ImportKunden reads and writes: ofadressen, ofadressen-weitere and
''' ofadressen-settings.
''' </summary>
Public Class dsAdressen
    Inherits DataSet

    ''' <summary>
    ''' These fields are ReadOnly, so the same three table objects stay in Tables for the DataSet's
    ''' lifetime.
    ''' </summary>
    Public ReadOnly ofadressen As New ofadressenDataTable
    Public ReadOnly _ofadressen_weitere As New _ofadressen_weitereDataTable
    Public ReadOnly _ofadressen_settings As New _ofadressen_settingsDataTable

    Public Sub New()
        ' The table names carry the database names, hyphens included, which
        ' AdressenTableAdapter.Update uses to build its SELECT.
        Tables.AddRange({ofadressen, _ofadressen_weitere, _ofadressen_settings})
    End Sub

    ''' <summary>A table whose rows are of type TRow, with the given columns.</summary>
    Public MustInherit Class AdressenTable(Of TRow As DataRow)
        Inherits DataTable

        ''' <summary>
        ''' The column lists are comma-separated names. Columns are added in this order: key and
        ''' intColumns as Integer, columns as String, dateColumns as Date. For ofadressen this gives
        ''' IDNR and Land as Integer, Status through EUNummer as String, and AngelegtAn as Date.
        ''' </summary>
        Protected Sub New(name As String, key As String, columns As String, Optional intColumns As String = "", Optional dateColumns As String = "")
            MyBase.New(name)
            ' An empty optional list splits to one empty name, and the Where filter drops it, so
            ' no nameless column is added.
            For Each c In key.Split(","c).Concat(intColumns.Split(","c)).Where(Function(x) x <> "")
                Me.Columns.Add(c, GetType(Integer))
            Next
            For Each c In columns.Split(","c).Where(Function(x) x <> "") : Me.Columns.Add(c, GetType(String)) : Next
            For Each c In dateColumns.Split(","c).Where(Function(x) x <> "") : Me.Columns.Add(c, GetType(Date)) : Next
            ' The key is looked up by its whole text, so it must name a single column. The primary
            ' key lets Rows.Find work and makes adding a duplicate key fail.
            PrimaryKey = {Me.Columns(key)}
        End Sub

        ''' <summary>
        ''' The DataTable asks GetRowType for the row class, so the rows it creates are TRow rather
        ''' than plain DataRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            ' The row constructors are Friend, so they are found with NonPublic binding. TRow must
            ' take a single DataRowBuilder, or the creation throws.
            Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {builder}, Nothing), DataRow)
        End Function
    End Class

    Public Class AdressenRow
        Inherits DataRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' DBNull becomes Nothing here, so getters convert it to the type's default value. CInt
        ''' gives 0, CDate gives 01/01/0001 and CStr gives Nothing.
        ''' </summary>
        Protected Function GetValue(column As String) As Object
            Return If(IsNull(column), Nothing, Me(column))
        End Function

        Protected Sub SetValue(column As String, value As Object)
            ' Nothing is stored as DBNull. A boxed Integer or Date is never Nothing, so setting
            ' IDNR to 0 stores 0, not NULL.
            Me(column) = If(value, DBNull.Value)
        End Sub

        ''' <summary>The customer number, a column of every address table.</summary>
        Public Property IDNR As Integer
            Get
                ' A row whose IDNR is NULL reads as 0.
                Return CInt(GetValue("IDNR"))
            End Get
            Set(value As Integer)
                SetValue("IDNR", value)
            End Set
        End Property
    End Class

    Public Class ofadressenDataTable
        Inherits AdressenTable(Of ofadressenRow)

        Public Sub New()
            MyBase.New("ofadressen", "IDNR", "Status,Firma,Name,Vorname,Tel,Mobil,Email,BHReferenz,Adresse,PLZ,Ort,UID,EUNummer", "Land", "AngelegtAn")
        End Sub

        ''' <summary>
        ''' The cast holds because NewRowFromBuilder creates an ofadressenRow. The row is detached
        ''' until it is passed to Rows.Add.
        ''' </summary>
        Public Function NewofadressenRow() As ofadressenRow
            Return CType(NewRow(), ofadressenRow)
        End Function
    End Class

    Public Class ofadressenRow
        Inherits AdressenRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Land As Integer
            Get
                ' A NULL Land reads as 0.
                Return CInt(GetValue("Land"))
            End Get
            Set(value As Integer)
                SetValue("Land", value)
            End Set
        End Property
        Public Property AngelegtAn As Date
            Get
                ' A NULL AngelegtAn reads as 01/01/0001, not as Nothing.
                Return CDate(GetValue("AngelegtAn"))
            End Get
            Set(value As Date)
                SetValue("AngelegtAn", value)
            End Set
        End Property
        ''' <summary>
        ''' This is the shared accessor for all String columns of ofadressen. NULL reads as Nothing,
        ''' and setting Nothing writes NULL.
        ''' </summary>
        Protected Property Text(column As String) As String
            Get
                Return CStr(GetValue(column))
            End Get
            Set(value As String)
                SetValue(column, value)
            End Set
        End Property
        Public Property Status As String
            Get
                Return Text("Status")
            End Get
            Set(value As String)
                Text("Status") = value
            End Set
        End Property
        Public Property Firma As String
            Get
                Return Text("Firma")
            End Get
            Set(value As String)
                Text("Firma") = value
            End Set
        End Property
        Public Property Name As String
            Get
                Return Text("Name")
            End Get
            Set(value As String)
                Text("Name") = value
            End Set
        End Property
        Public Property Vorname As String
            Get
                Return Text("Vorname")
            End Get
            Set(value As String)
                Text("Vorname") = value
            End Set
        End Property
        Public Property Tel As String
            Get
                Return Text("Tel")
            End Get
            Set(value As String)
                Text("Tel") = value
            End Set
        End Property
        Public Property Mobil As String
            Get
                Return Text("Mobil")
            End Get
            Set(value As String)
                Text("Mobil") = value
            End Set
        End Property
        Public Property Email As String
            Get
                Return Text("Email")
            End Get
            Set(value As String)
                Text("Email") = value
            End Set
        End Property
        Public Property BHReferenz As String
            Get
                Return Text("BHReferenz")
            End Get
            Set(value As String)
                Text("BHReferenz") = value
            End Set
        End Property
        Public Property Adresse As String
            Get
                Return Text("Adresse")
            End Get
            Set(value As String)
                Text("Adresse") = value
            End Set
        End Property
        Public Property PLZ As String
            Get
                Return Text("PLZ")
            End Get
            Set(value As String)
                Text("PLZ") = value
            End Set
        End Property
        Public Property Ort As String
            Get
                Return Text("Ort")
            End Get
            Set(value As String)
                Text("Ort") = value
            End Set
        End Property
        Public Property UID As String
            Get
                Return Text("UID")
            End Get
            Set(value As String)
                Text("UID") = value
            End Set
        End Property
        Public Property EUNummer As String
            Get
                Return Text("EUNummer")
            End Get
            Set(value As String)
                Text("EUNummer") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its rows are plain AdressenRow, so only IDNR is typed; Id is read through the row's indexer.
    ''' </summary>
    Public Class _ofadressen_weitereDataTable
        Inherits AdressenTable(Of AdressenRow)

        Public Sub New()
            ' The empty string adds no String columns, so the table holds only Id and IDNR.
            MyBase.New("ofadressen-weitere", "Id", "", "IDNR")
        End Sub
    End Class

    Public Class _ofadressen_settingsDataTable
        Inherits AdressenTable(Of _ofadressen_settingsRow)

        Public Sub New()
            ' The table is keyed by IDNR, so it holds at most one settings row per customer.
            MyBase.New("ofadressen-settings", "IDNR", "Kundengruppe,Preisliste")
        End Sub

        Public Function New_ofadressen_settingsRow() As _ofadressen_settingsRow
            Return CType(NewRow(), _ofadressen_settingsRow)
        End Function
    End Class

    Public Class _ofadressen_settingsRow
        Inherits AdressenRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Kundengruppe As String
            Get
                ' A NULL Kundengruppe reads as Nothing.
                Return CStr(GetValue("Kundengruppe"))
            End Get
            Set(value As String)
                SetValue("Kundengruppe", value)
            End Set
        End Property
        Public Property Preisliste As String
            Get
                Return CStr(GetValue("Preisliste"))
            End Get
            Set(value As String)
                SetValue("Preisliste", value)
            End Set
        End Property
    End Class
End Class

Namespace dsAdressenTableAdapters
    ''' <summary>Writes a table's added, changed and deleted rows to the database table of its name.</summary>
    Public Class AdressenTableAdapter
        ''' <summary>
        ''' Connection must be set before Update or FillByIDNR. The data adapter opens a closed
        ''' connection for the call and closes it again.
        ''' </summary>
        Public Property Connection As MySqlConnection

        Public Function Update(table As DataTable) As Integer
            ' The SELECT * only lets MySqlCommandBuilder derive INSERT, UPDATE and DELETE from the
            ' table's schema. It needs a primary key or unique column for the UPDATE and DELETE
            ' commands. Backticks quote the hyphenated names.
            Using da As New MySqlDataAdapter("SELECT * FROM `" & table.TableName & "`", Connection)
                Using builder As New MySqlCommandBuilder(da)
                    ' Each row's RowState picks the command. The result counts the affected rows,
                    ' and rows written successfully become Unchanged.
                    Return da.Update(table)
                End Using
            End Using
        End Function
    End Class

    Public Class ofadressenTableAdapter
        Inherits AdressenTableAdapter

        ''' <summary>
        ''' The DataTable has IDNR as its primary key, so filling again refreshes the matching row
        ''' instead of adding a second one. The result is the number of rows loaded, 0 when the IDNR
        ''' does not exist.
        ''' </summary>
        Public Function FillByIDNR(table As dsAdressen.ofadressenDataTable, idnr As Integer) As Integer
            Using da As New MySqlDataAdapter("SELECT * FROM ofadressen WHERE IDNR=@IDNR", Connection)
                da.SelectCommand.Parameters.AddWithValue("@IDNR", idnr)
                Return da.Fill(table)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' This adapter adds nothing to the base; it offers only Update.
    ''' </summary>
    Public Class ofadressen_weitereTableAdapter
        Inherits AdressenTableAdapter
    End Class

    Public Class ofadressen_settingsTableAdapter
        Inherits AdressenTableAdapter
    End Class
End Namespace

Partial Public Class dsVorgangStatistik
    Inherits Global.System.Data.DataSet
    
    Partial Public Class buchVorgangArtikelVerkaufVerpackungDataTable
        Inherits Global.System.Data.TypedTableBase(Of buchVorgangArtikelVerkaufVerpackungRow)
        
        Private columnNummer As Global.System.Data.DataColumn
        
        Private columnTyp As Global.System.Data.DataColumn
        
        Private columnKundNr As Global.System.Data.DataColumn
        
        Private columnDatum As Global.System.Data.DataColumn
        
        Private columnEAN As Global.System.Data.DataColumn
        
        Private columnBezeichnung As Global.System.Data.DataColumn
        
        Private columnArtKatNr As Global.System.Data.DataColumn
        
        Private columnKategorie As Global.System.Data.DataColumn
        
        Private columnJahrUmsatz As Global.System.Data.DataColumn
        
        Private columnMonatUmsatz As Global.System.Data.DataColumn
        
        Private columnKunde As Global.System.Data.DataColumn
        
        Private columnBezahlt As Global.System.Data.DataColumn
        
        Private columnAusgedruckt As Global.System.Data.DataColumn
        
        Private columnAbgeschlossen As Global.System.Data.DataColumn
        
        Private columnStk As Global.System.Data.DataColumn
        
        Private columnKundengruppe As Global.System.Data.DataColumn
        
        Private columnPLZ As Global.System.Data.DataColumn
        
        Private columnOrt As Global.System.Data.DataColumn
        
        Private columnArtNr As Global.System.Data.DataColumn
        
        Private columnDatumUmsatz As Global.System.Data.DataColumn
        
        Private columnMenge As Global.System.Data.DataColumn
        
        Private columnSub_ArtNr As Global.System.Data.DataColumn
        
        Private columnSub_EAN As Global.System.Data.DataColumn
        
        Private columnSub_Barcode As Global.System.Data.DataColumn
        
        Private columnSub_Bezeichnung As Global.System.Data.DataColumn
        
        Private columnSub_Kategorie As Global.System.Data.DataColumn
        
        Private columnSub_ArtKatNr As Global.System.Data.DataColumn
        
        Private columnBruttoGewicht As Global.System.Data.DataColumn
        
        Private columnNettoGewicht As Global.System.Data.DataColumn
        
        Private columnLand As Global.System.Data.DataColumn
        
        Private columnGewicht As Global.System.Data.DataColumn
        
        Private columnMandantNr As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event buchVorgangArtikelVerkaufVerpackungRowChanging As buchVorgangArtikelVerkaufVerpackungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event buchVorgangArtikelVerkaufVerpackungRowChanged As buchVorgangArtikelVerkaufVerpackungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event buchVorgangArtikelVerkaufVerpackungRowDeleting As buchVorgangArtikelVerkaufVerpackungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event buchVorgangArtikelVerkaufVerpackungRowDeleted As buchVorgangArtikelVerkaufVerpackungRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddbuchVorgangArtikelVerkaufVerpackungRow(ByVal row As buchVorgangArtikelVerkaufVerpackungRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddbuchVorgangArtikelVerkaufVerpackungRow( _
                    ByVal Nummer As Integer,  _
                    ByVal Typ As String,  _
                    ByVal KundNr As Integer,  _
                    ByVal Datum As Date,  _
                    ByVal EAN As String,  _
                    ByVal Bezeichnung As String,  _
                    ByVal ArtKatNr As Integer,  _
                    ByVal Kategorie As String,  _
                    ByVal JahrUmsatz As Long,  _
                    ByVal MonatUmsatz As Long,  _
                    ByVal Kunde As String,  _
                    ByVal Bezahlt As Boolean,  _
                    ByVal Ausgedruckt As Boolean,  _
                    ByVal Abgeschlossen As Boolean,  _
                    ByVal Stk As Decimal,  _
                    ByVal Kundengruppe As String,  _
                    ByVal PLZ As String,  _
                    ByVal Ort As String,  _
                    ByVal ArtNr As Integer,  _
                    ByVal DatumUmsatz As String,  _
                    ByVal Menge As Decimal,  _
                    ByVal Sub_ArtNr As Integer,  _
                    ByVal Sub_EAN As String,  _
                    ByVal Sub_Barcode As String,  _
                    ByVal Sub_Bezeichnung As String,  _
                    ByVal Sub_Kategorie As String,  _
                    ByVal Sub_ArtKatNr As Integer,  _
                    ByVal BruttoGewicht As Double,  _
                    ByVal NettoGewicht As Double,  _
                    ByVal Land As String,  _
                    ByVal Gewicht As String,  _
                    ByVal MandantNr As Byte) As buchVorgangArtikelVerkaufVerpackungRow
            Dim rowbuchVorgangArtikelVerkaufVerpackungRow As buchVorgangArtikelVerkaufVerpackungRow = CType(Me.NewRow,buchVorgangArtikelVerkaufVerpackungRow)
            Dim columnValuesArray() As Object = New Object() {Nummer, Typ, KundNr, Datum, EAN, Bezeichnung, ArtKatNr, Kategorie, JahrUmsatz, MonatUmsatz, Kunde, Bezahlt, Ausgedruckt, Abgeschlossen, Stk, Kundengruppe, PLZ, Ort, ArtNr, DatumUmsatz, Menge, Sub_ArtNr, Sub_EAN, Sub_Barcode, Sub_Bezeichnung, Sub_Kategorie, Sub_ArtKatNr, BruttoGewicht, NettoGewicht, Land, Gewicht, MandantNr}
            rowbuchVorgangArtikelVerkaufVerpackungRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowbuchVorgangArtikelVerkaufVerpackungRow)
            Return rowbuchVorgangArtikelVerkaufVerpackungRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As buchVorgangArtikelVerkaufVerpackungDataTable = CType(MyBase.Clone,buchVorgangArtikelVerkaufVerpackungDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New buchVorgangArtikelVerkaufVerpackungDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNummer = MyBase.Columns("Nummer")
            Me.columnTyp = MyBase.Columns("Typ")
            Me.columnKundNr = MyBase.Columns("KundNr")
            Me.columnDatum = MyBase.Columns("Datum")
            Me.columnEAN = MyBase.Columns("EAN")
            Me.columnBezeichnung = MyBase.Columns("Bezeichnung")
            Me.columnArtKatNr = MyBase.Columns("ArtKatNr")
            Me.columnKategorie = MyBase.Columns("Kategorie")
            Me.columnJahrUmsatz = MyBase.Columns("JahrUmsatz")
            Me.columnMonatUmsatz = MyBase.Columns("MonatUmsatz")
            Me.columnKunde = MyBase.Columns("Kunde")
            Me.columnBezahlt = MyBase.Columns("Bezahlt")
            Me.columnAusgedruckt = MyBase.Columns("Ausgedruckt")
            Me.columnAbgeschlossen = MyBase.Columns("Abgeschlossen")
            Me.columnStk = MyBase.Columns("Stk")
            Me.columnKundengruppe = MyBase.Columns("Kundengruppe")
            Me.columnPLZ = MyBase.Columns("PLZ")
            Me.columnOrt = MyBase.Columns("Ort")
            Me.columnArtNr = MyBase.Columns("ArtNr")
            Me.columnDatumUmsatz = MyBase.Columns("DatumUmsatz")
            Me.columnMenge = MyBase.Columns("Menge")
            Me.columnSub_ArtNr = MyBase.Columns("Sub_ArtNr")
            Me.columnSub_EAN = MyBase.Columns("Sub_EAN")
            Me.columnSub_Barcode = MyBase.Columns("Sub_Barcode")
            Me.columnSub_Bezeichnung = MyBase.Columns("Sub_Bezeichnung")
            Me.columnSub_Kategorie = MyBase.Columns("Sub_Kategorie")
            Me.columnSub_ArtKatNr = MyBase.Columns("Sub_ArtKatNr")
            Me.columnBruttoGewicht = MyBase.Columns("BruttoGewicht")
            Me.columnNettoGewicht = MyBase.Columns("NettoGewicht")
            Me.columnLand = MyBase.Columns("Land")
            Me.columnGewicht = MyBase.Columns("Gewicht")
            Me.columnMandantNr = MyBase.Columns("MandantNr")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNummer = New Global.System.Data.DataColumn("Nummer", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNummer)
            Me.columnTyp = New Global.System.Data.DataColumn("Typ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTyp)
            Me.columnKundNr = New Global.System.Data.DataColumn("KundNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKundNr)
            Me.columnDatum = New Global.System.Data.DataColumn("Datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatum)
            Me.columnEAN = New Global.System.Data.DataColumn("EAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEAN)
            Me.columnBezeichnung = New Global.System.Data.DataColumn("Bezeichnung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBezeichnung)
            Me.columnArtKatNr = New Global.System.Data.DataColumn("ArtKatNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtKatNr)
            Me.columnKategorie = New Global.System.Data.DataColumn("Kategorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKategorie)
            Me.columnJahrUmsatz = New Global.System.Data.DataColumn("JahrUmsatz", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJahrUmsatz)
            Me.columnMonatUmsatz = New Global.System.Data.DataColumn("MonatUmsatz", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonatUmsatz)
            Me.columnKunde = New Global.System.Data.DataColumn("Kunde", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKunde)
            Me.columnBezahlt = New Global.System.Data.DataColumn("Bezahlt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBezahlt)
            Me.columnAusgedruckt = New Global.System.Data.DataColumn("Ausgedruckt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAusgedruckt)
            Me.columnAbgeschlossen = New Global.System.Data.DataColumn("Abgeschlossen", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbgeschlossen)
            Me.columnStk = New Global.System.Data.DataColumn("Stk", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStk)
            Me.columnKundengruppe = New Global.System.Data.DataColumn("Kundengruppe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKundengruppe)
            Me.columnPLZ = New Global.System.Data.DataColumn("PLZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLZ)
            Me.columnOrt = New Global.System.Data.DataColumn("Ort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrt)
            Me.columnArtNr = New Global.System.Data.DataColumn("ArtNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtNr)
            Me.columnDatumUmsatz = New Global.System.Data.DataColumn("DatumUmsatz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatumUmsatz)
            Me.columnMenge = New Global.System.Data.DataColumn("Menge", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenge)
            Me.columnSub_ArtNr = New Global.System.Data.DataColumn("Sub_ArtNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSub_ArtNr)
            Me.columnSub_EAN = New Global.System.Data.DataColumn("Sub_EAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSub_EAN)
            Me.columnSub_Barcode = New Global.System.Data.DataColumn("Sub_Barcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSub_Barcode)
            Me.columnSub_Bezeichnung = New Global.System.Data.DataColumn("Sub_Bezeichnung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSub_Bezeichnung)
            Me.columnSub_Kategorie = New Global.System.Data.DataColumn("Sub_Kategorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSub_Kategorie)
            Me.columnSub_ArtKatNr = New Global.System.Data.DataColumn("Sub_ArtKatNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSub_ArtKatNr)
            Me.columnBruttoGewicht = New Global.System.Data.DataColumn("BruttoGewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBruttoGewicht)
            Me.columnNettoGewicht = New Global.System.Data.DataColumn("NettoGewicht", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNettoGewicht)
            Me.columnLand = New Global.System.Data.DataColumn("Land", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLand)
            Me.columnGewicht = New Global.System.Data.DataColumn("Gewicht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewicht)
            Me.columnMandantNr = New Global.System.Data.DataColumn("MandantNr", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMandantNr)
            Me.columnNummer.AllowDBNull = false
            Me.columnTyp.AllowDBNull = false
            Me.columnTyp.MaxLength = 2
            Me.columnKundNr.AllowDBNull = false
            Me.columnDatum.AllowDBNull = false
            Me.columnEAN.AllowDBNull = false
            Me.columnEAN.MaxLength = 50
            Me.columnBezeichnung.MaxLength = 255
            Me.columnKategorie.MaxLength = 255
            Me.columnKunde.MaxLength = 255
            Me.columnBezahlt.AllowDBNull = false
            Me.columnAusgedruckt.AllowDBNull = false
            Me.columnAbgeschlossen.AllowDBNull = false
            Me.columnStk.AllowDBNull = false
            Me.columnKundengruppe.MaxLength = 50
            Me.columnPLZ.MaxLength = 20
            Me.columnOrt.MaxLength = 50
            Me.columnArtNr.AllowDBNull = false
            Me.columnDatumUmsatz.MaxLength = 10
            Me.columnSub_EAN.MaxLength = 50
            Me.columnSub_Barcode.MaxLength = 50
            Me.columnSub_Bezeichnung.MaxLength = 255
            Me.columnSub_Kategorie.MaxLength = 255
            Me.columnBruttoGewicht.AllowDBNull = false
            Me.columnNettoGewicht.AllowDBNull = false
            Me.columnLand.MaxLength = 50
            Me.columnGewicht.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewbuchVorgangArtikelVerkaufVerpackungRow() As buchVorgangArtikelVerkaufVerpackungRow
            Return CType(Me.NewRow,buchVorgangArtikelVerkaufVerpackungRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New buchVorgangArtikelVerkaufVerpackungRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(buchVorgangArtikelVerkaufVerpackungRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.buchVorgangArtikelVerkaufVerpackungRowChangedEvent) Is Nothing) Then
                RaiseEvent buchVorgangArtikelVerkaufVerpackungRowChanged(Me, New buchVorgangArtikelVerkaufVerpackungRowChangeEvent(CType(e.Row,buchVorgangArtikelVerkaufVerpackungRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.buchVorgangArtikelVerkaufVerpackungRowChangingEvent) Is Nothing) Then
                RaiseEvent buchVorgangArtikelVerkaufVerpackungRowChanging(Me, New buchVorgangArtikelVerkaufVerpackungRowChangeEvent(CType(e.Row,buchVorgangArtikelVerkaufVerpackungRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.buchVorgangArtikelVerkaufVerpackungRowDeletedEvent) Is Nothing) Then
                RaiseEvent buchVorgangArtikelVerkaufVerpackungRowDeleted(Me, New buchVorgangArtikelVerkaufVerpackungRowChangeEvent(CType(e.Row,buchVorgangArtikelVerkaufVerpackungRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.buchVorgangArtikelVerkaufVerpackungRowDeletingEvent) Is Nothing) Then
                RaiseEvent buchVorgangArtikelVerkaufVerpackungRowDeleting(Me, New buchVorgangArtikelVerkaufVerpackungRowChangeEvent(CType(e.Row,buchVorgangArtikelVerkaufVerpackungRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovebuchVorgangArtikelVerkaufVerpackungRow(ByVal row As buchVorgangArtikelVerkaufVerpackungRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsVorgangStatistik = New dsVorgangStatistik()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "buchVorgangArtikelVerkaufVerpackungDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class

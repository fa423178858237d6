Option Strict Off
Option Explicit On

Partial Public Class QuavaLiaDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RamanSpectrasDataTable
        Inherits Global.System.Data.TypedTableBase(Of RamanSpectrasRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRamanSpectrasRow(ByVal Published As Boolean, ByVal Gem As String, ByVal Species As String, ByVal Type As Integer, ByVal Color As String, ByVal WeightCt As Double, ByVal GemMemo As String, ByVal SpectraMemo As String, ByVal Locality As String, ByVal SynthetisationMethod As String, ByVal Treatments As String, ByVal Image As String, ByVal Spectrometer As Integer, ByVal IntegrationTime As Integer, ByVal Averages As Integer, ByVal Temperature As String, ByVal Spectra1File As String, ByVal Spectrometer2 As Integer, ByVal IntegrationTime2 As Integer, ByVal Averages2 As Integer, ByVal Temperature2 As String, ByVal Spectra2File As String, ByVal Spectra1RRUFFReference1 As String, ByVal Spectra1RRUFFReference2 As String, ByVal Spectra1RRUFFReference3 As String, ByVal DBID As Integer) As RamanSpectrasRow
            Dim rowRamanSpectrasRow As RamanSpectrasRow = CType(Me.NewRow,RamanSpectrasRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Published, Gem, Species, Type, Color, WeightCt, GemMemo, SpectraMemo, Locality, SynthetisationMethod, Treatments, Image, Spectrometer, IntegrationTime, Averages, Temperature, Spectra1File, Spectrometer2, IntegrationTime2, Averages2, Temperature2, Spectra2File, Spectra1RRUFFReference1, Spectra1RRUFFReference2, Spectra1RRUFFReference3, DBID}
            rowRamanSpectrasRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRamanSpectrasRow)
            Return rowRamanSpectrasRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As Integer) As RamanSpectrasRow
            Return CType(Me.Rows.Find(New Object() {id}),RamanSpectrasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RamanSpectrasDataTable = CType(MyBase.Clone,RamanSpectrasDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RamanSpectrasDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnPublished = MyBase.Columns("Published")
            Me.columnGem = MyBase.Columns("Gem")
            Me.columnSpecies = MyBase.Columns("Species")
            Me.columnType = MyBase.Columns("Type")
            Me.columnColor = MyBase.Columns("Color")
            Me.columnWeightCt = MyBase.Columns("WeightCt")
            Me.columnGemMemo = MyBase.Columns("GemMemo")
            Me.columnSpectraMemo = MyBase.Columns("SpectraMemo")
            Me.columnLocality = MyBase.Columns("Locality")
            Me.columnSynthetisationMethod = MyBase.Columns("SynthetisationMethod")
            Me.columnTreatments = MyBase.Columns("Treatments")
            Me.columnImage = MyBase.Columns("Image")
            Me.columnSpectrometer = MyBase.Columns("Spectrometer")
            Me.columnIntegrationTime = MyBase.Columns("IntegrationTime")
            Me.columnAverages = MyBase.Columns("Averages")
            Me.columnTemperature = MyBase.Columns("Temperature")
            Me.columnSpectra1File = MyBase.Columns("Spectra1File")
            Me.columnSpectrometer2 = MyBase.Columns("Spectrometer2")
            Me.columnIntegrationTime2 = MyBase.Columns("IntegrationTime2")
            Me.columnAverages2 = MyBase.Columns("Averages2")
            Me.columnTemperature2 = MyBase.Columns("Temperature2")
            Me.columnSpectra2File = MyBase.Columns("Spectra2File")
            Me.columnSpectra1RRUFFReference1 = MyBase.Columns("Spectra1RRUFFReference1")
            Me.columnSpectra1RRUFFReference2 = MyBase.Columns("Spectra1RRUFFReference2")
            Me.columnSpectra1RRUFFReference3 = MyBase.Columns("Spectra1RRUFFReference3")
            Me.columnDBID = MyBase.Columns("DBID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnPublished = New Global.System.Data.DataColumn("Published", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublished)
            Me.columnGem = New Global.System.Data.DataColumn("Gem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGem)
            Me.columnSpecies = New Global.System.Data.DataColumn("Species", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpecies)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnColor = New Global.System.Data.DataColumn("Color", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor)
            Me.columnWeightCt = New Global.System.Data.DataColumn("WeightCt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeightCt)
            Me.columnGemMemo = New Global.System.Data.DataColumn("GemMemo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGemMemo)
            Me.columnSpectraMemo = New Global.System.Data.DataColumn("SpectraMemo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectraMemo)
            Me.columnLocality = New Global.System.Data.DataColumn("Locality", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocality)
            Me.columnSynthetisationMethod = New Global.System.Data.DataColumn("SynthetisationMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSynthetisationMethod)
            Me.columnTreatments = New Global.System.Data.DataColumn("Treatments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTreatments)
            Me.columnImage = New Global.System.Data.DataColumn("Image", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImage)
            Me.columnSpectrometer = New Global.System.Data.DataColumn("Spectrometer", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectrometer)
            Me.columnIntegrationTime = New Global.System.Data.DataColumn("IntegrationTime", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntegrationTime)
            Me.columnAverages = New Global.System.Data.DataColumn("Averages", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAverages)
            Me.columnTemperature = New Global.System.Data.DataColumn("Temperature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemperature)
            Me.columnSpectra1File = New Global.System.Data.DataColumn("Spectra1File", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra1File)
            Me.columnSpectrometer2 = New Global.System.Data.DataColumn("Spectrometer2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectrometer2)
            Me.columnIntegrationTime2 = New Global.System.Data.DataColumn("IntegrationTime2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntegrationTime2)
            Me.columnAverages2 = New Global.System.Data.DataColumn("Averages2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAverages2)
            Me.columnTemperature2 = New Global.System.Data.DataColumn("Temperature2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemperature2)
            Me.columnSpectra2File = New Global.System.Data.DataColumn("Spectra2File", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra2File)
            Me.columnSpectra1RRUFFReference1 = New Global.System.Data.DataColumn("Spectra1RRUFFReference1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra1RRUFFReference1)
            Me.columnSpectra1RRUFFReference2 = New Global.System.Data.DataColumn("Spectra1RRUFFReference2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra1RRUFFReference2)
            Me.columnSpectra1RRUFFReference3 = New Global.System.Data.DataColumn("Spectra1RRUFFReference3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra1RRUFFReference3)
            Me.columnDBID = New Global.System.Data.DataColumn("DBID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDBID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AutoIncrement = true
            Me.columnid.AutoIncrementSeed = -1
            Me.columnid.AutoIncrementStep = -1
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnGem.MaxLength = 255
            Me.columnSpecies.MaxLength = 255
            Me.columnColor.MaxLength = 50
            Me.columnGemMemo.MaxLength = 536870910
            Me.columnSpectraMemo.MaxLength = 536870910
            Me.columnLocality.MaxLength = 255
            Me.columnSynthetisationMethod.MaxLength = 255
            Me.columnTreatments.MaxLength = 255
            Me.columnImage.MaxLength = 50
            Me.columnTemperature.MaxLength = 50
            Me.columnSpectra1File.MaxLength = 255
            Me.columnTemperature2.MaxLength = 50
            Me.columnSpectra2File.MaxLength = 255
            Me.columnSpectra1RRUFFReference1.MaxLength = 50
            Me.columnSpectra1RRUFFReference2.MaxLength = 50
            Me.columnSpectra1RRUFFReference3.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewRamanSpectrasRow() As RamanSpectrasRow
            Return CType(Me.NewRow,RamanSpectrasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RamanSpectrasRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RamanSpectrasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RamanSpectrasRowChangedEvent) Is Nothing) Then
                RaiseEvent RamanSpectrasRowChanged(Me, New RamanSpectrasRowChangeEvent(CType(e.Row,RamanSpectrasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RamanSpectrasRowChangingEvent) Is Nothing) Then
                RaiseEvent RamanSpectrasRowChanging(Me, New RamanSpectrasRowChangeEvent(CType(e.Row,RamanSpectrasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RamanSpectrasRowDeletedEvent) Is Nothing) Then
                RaiseEvent RamanSpectrasRowDeleted(Me, New RamanSpectrasRowChangeEvent(CType(e.Row,RamanSpectrasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RamanSpectrasRowDeletingEvent) Is Nothing) Then
                RaiseEvent RamanSpectrasRowDeleting(Me, New RamanSpectrasRowChangeEvent(CType(e.Row,RamanSpectrasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveRamanSpectrasRow(ByVal row As RamanSpectrasRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As QuavaLiaDataSet = New QuavaLiaDataSet()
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
            attribute2.FixedValue = "RamanSpectrasDataTable"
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RamanSpectrometersDataTable
        Inherits Global.System.Data.TypedTableBase(Of RamanSpectrometersRow)
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnSpectrometerName As Global.System.Data.DataColumn
        
        Private columnSlit As Global.System.Data.DataColumn
        
        Private columnRangeMin As Global.System.Data.DataColumn
        
        Private columnRangeMax As Global.System.Data.DataColumn
        
        Private columnFWHMMercuryNm As Global.System.Data.DataColumn
        
        Private columnFWHMMercuryCm1 As Global.System.Data.DataColumn
        
        Private columnLaserWavelenght As Global.System.Data.DataColumn
        
        Private columnLaserPowermW As Global.System.Data.DataColumn
        
        Private columnObjectiveZoom As Global.System.Data.DataColumn
        
        Private columnGrid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RamanSpectrometers"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SpectrometerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpectrometerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SlitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSlit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RangeMinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRangeMin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RangeMaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRangeMax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FWHMMercuryNmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFWHMMercuryNm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FWHMMercuryCm1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFWHMMercuryCm1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LaserWavelenghtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLaserWavelenght
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LaserPowermWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLaserPowermW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ObjectiveZoomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObjectiveZoom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GridColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RamanSpectrometersRow
            Get
                Return CType(Me.Rows(index),RamanSpectrometersRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RamanSpectrometersRowChanging As RamanSpectrometersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RamanSpectrometersRowChanged As RamanSpectrometersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RamanSpectrometersRowDeleting As RamanSpectrometersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RamanSpectrometersRowDeleted As RamanSpectrometersRowChangeEventHandler
        
    End Class
    
End Class

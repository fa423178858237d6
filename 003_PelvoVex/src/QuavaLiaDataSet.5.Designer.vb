Option Strict Off
Option Explicit On

Partial Public Class QuavaLiaDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RamanView1DataTable
        Inherits Global.System.Data.TypedTableBase(Of RamanView1Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddRamanView1Row(ByVal row As RamanView1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRamanView1Row( _
                    ByVal Gem As String,  _
                    ByVal Species As String,  _
                    ByVal Type As Integer,  _
                    ByVal Color As String,  _
                    ByVal WeightCt As Double,  _
                    ByVal GemMemo As String,  _
                    ByVal Locality As String,  _
                    ByVal SynthetisationMethod As String,  _
                    ByVal Spectrometer As Integer,  _
                    ByVal Image As String,  _
                    ByVal Spectra1File As String,  _
                    ByVal SpectraMemo As String,  _
                    ByVal Spectra1RRUFFReference1 As String,  _
                    ByVal Spectra1RRUFFReference2 As String,  _
                    ByVal Spectra1RRUFFReference3 As String,  _
                    ByVal TypeClassification As String,  _
                    ByVal SpectrometerName As String,  _
                    ByVal Slit As Integer,  _
                    ByVal RangeMin As Integer,  _
                    ByVal RangeMax As Integer,  _
                    ByVal FWHMMercuryNm As Double,  _
                    ByVal LaserWavelenght As Integer,  _
                    ByVal LaserPowermW As Integer,  _
                    ByVal ObjectiveZoom As Integer,  _
                    ByVal Published As Boolean,  _
                    ByVal Treatments As String,  _
                    ByVal Grid As Integer,  _
                    ByVal Temperature As String,  _
                    ByVal IntegrationTime As Integer,  _
                    ByVal Spectra2File As String,  _
                    ByVal FWHMMercuryCm1 As Integer,  _
                    ByVal Averages As Integer) As RamanView1Row
            Dim rowRamanView1Row As RamanView1Row = CType(Me.NewRow,RamanView1Row)
            Dim columnValuesArray() As Object = New Object() {Nothing, Gem, Species, Type, Color, WeightCt, GemMemo, Locality, SynthetisationMethod, Spectrometer, Image, Spectra1File, SpectraMemo, Spectra1RRUFFReference1, Spectra1RRUFFReference2, Spectra1RRUFFReference3, TypeClassification, SpectrometerName, Slit, RangeMin, RangeMax, FWHMMercuryNm, LaserWavelenght, LaserPowermW, ObjectiveZoom, Published, Treatments, Grid, Temperature, IntegrationTime, Spectra2File, FWHMMercuryCm1, Averages}
            rowRamanView1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowRamanView1Row)
            Return rowRamanView1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RamanView1DataTable = CType(MyBase.Clone,RamanView1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RamanView1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnGem = MyBase.Columns("Gem")
            Me.columnSpecies = MyBase.Columns("Species")
            Me.columnType = MyBase.Columns("Type")
            Me.columnColor = MyBase.Columns("Color")
            Me.columnWeightCt = MyBase.Columns("WeightCt")
            Me.columnGemMemo = MyBase.Columns("GemMemo")
            Me.columnLocality = MyBase.Columns("Locality")
            Me.columnSynthetisationMethod = MyBase.Columns("SynthetisationMethod")
            Me.columnSpectrometer = MyBase.Columns("Spectrometer")
            Me.columnImage = MyBase.Columns("Image")
            Me.columnSpectra1File = MyBase.Columns("Spectra1File")
            Me.columnSpectraMemo = MyBase.Columns("SpectraMemo")
            Me.columnSpectra1RRUFFReference1 = MyBase.Columns("Spectra1RRUFFReference1")
            Me.columnSpectra1RRUFFReference2 = MyBase.Columns("Spectra1RRUFFReference2")
            Me.columnSpectra1RRUFFReference3 = MyBase.Columns("Spectra1RRUFFReference3")
            Me.columnTypeClassification = MyBase.Columns("TypeClassification")
            Me.columnSpectrometerName = MyBase.Columns("SpectrometerName")
            Me.columnSlit = MyBase.Columns("Slit")
            Me.columnRangeMin = MyBase.Columns("RangeMin")
            Me.columnRangeMax = MyBase.Columns("RangeMax")
            Me.columnFWHMMercuryNm = MyBase.Columns("FWHMMercuryNm")
            Me.columnLaserWavelenght = MyBase.Columns("LaserWavelenght")
            Me.columnLaserPowermW = MyBase.Columns("LaserPowermW")
            Me.columnObjectiveZoom = MyBase.Columns("ObjectiveZoom")
            Me.columnPublished = MyBase.Columns("Published")
            Me.columnTreatments = MyBase.Columns("Treatments")
            Me.columnGrid = MyBase.Columns("Grid")
            Me.columnTemperature = MyBase.Columns("Temperature")
            Me.columnIntegrationTime = MyBase.Columns("IntegrationTime")
            Me.columnSpectra2File = MyBase.Columns("Spectra2File")
            Me.columnFWHMMercuryCm1 = MyBase.Columns("FWHMMercuryCm1")
            Me.columnAverages = MyBase.Columns("Averages")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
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
            Me.columnLocality = New Global.System.Data.DataColumn("Locality", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocality)
            Me.columnSynthetisationMethod = New Global.System.Data.DataColumn("SynthetisationMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSynthetisationMethod)
            Me.columnSpectrometer = New Global.System.Data.DataColumn("Spectrometer", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectrometer)
            Me.columnImage = New Global.System.Data.DataColumn("Image", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImage)
            Me.columnSpectra1File = New Global.System.Data.DataColumn("Spectra1File", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra1File)
            Me.columnSpectraMemo = New Global.System.Data.DataColumn("SpectraMemo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectraMemo)
            Me.columnSpectra1RRUFFReference1 = New Global.System.Data.DataColumn("Spectra1RRUFFReference1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra1RRUFFReference1)
            Me.columnSpectra1RRUFFReference2 = New Global.System.Data.DataColumn("Spectra1RRUFFReference2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra1RRUFFReference2)
            Me.columnSpectra1RRUFFReference3 = New Global.System.Data.DataColumn("Spectra1RRUFFReference3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra1RRUFFReference3)
            Me.columnTypeClassification = New Global.System.Data.DataColumn("TypeClassification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeClassification)
            Me.columnSpectrometerName = New Global.System.Data.DataColumn("SpectrometerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectrometerName)
            Me.columnSlit = New Global.System.Data.DataColumn("Slit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSlit)
            Me.columnRangeMin = New Global.System.Data.DataColumn("RangeMin", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRangeMin)
            Me.columnRangeMax = New Global.System.Data.DataColumn("RangeMax", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRangeMax)
            Me.columnFWHMMercuryNm = New Global.System.Data.DataColumn("FWHMMercuryNm", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFWHMMercuryNm)
            Me.columnLaserWavelenght = New Global.System.Data.DataColumn("LaserWavelenght", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLaserWavelenght)
            Me.columnLaserPowermW = New Global.System.Data.DataColumn("LaserPowermW", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLaserPowermW)
            Me.columnObjectiveZoom = New Global.System.Data.DataColumn("ObjectiveZoom", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObjectiveZoom)
            Me.columnPublished = New Global.System.Data.DataColumn("Published", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublished)
            Me.columnTreatments = New Global.System.Data.DataColumn("Treatments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTreatments)
            Me.columnGrid = New Global.System.Data.DataColumn("Grid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrid)
            Me.columnTemperature = New Global.System.Data.DataColumn("Temperature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemperature)
            Me.columnIntegrationTime = New Global.System.Data.DataColumn("IntegrationTime", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntegrationTime)
            Me.columnSpectra2File = New Global.System.Data.DataColumn("Spectra2File", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpectra2File)
            Me.columnFWHMMercuryCm1 = New Global.System.Data.DataColumn("FWHMMercuryCm1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFWHMMercuryCm1)
            Me.columnAverages = New Global.System.Data.DataColumn("Averages", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAverages)
            Me.columnid.AutoIncrement = true
            Me.columnid.AutoIncrementSeed = -1
            Me.columnid.AutoIncrementStep = -1
            Me.columnGem.MaxLength = 255
            Me.columnSpecies.MaxLength = 255
            Me.columnColor.MaxLength = 50
            Me.columnGemMemo.MaxLength = 536870910
            Me.columnLocality.MaxLength = 255
            Me.columnSynthetisationMethod.MaxLength = 255
            Me.columnImage.MaxLength = 50
            Me.columnSpectra1File.MaxLength = 50
            Me.columnSpectraMemo.MaxLength = 536870910
            Me.columnSpectra1RRUFFReference1.MaxLength = 50
            Me.columnSpectra1RRUFFReference2.MaxLength = 50
            Me.columnSpectra1RRUFFReference3.MaxLength = 50
            Me.columnTypeClassification.MaxLength = 255
            Me.columnSpectrometerName.MaxLength = 255
            Me.columnTreatments.MaxLength = 255
            Me.columnTemperature.MaxLength = 50
            Me.columnSpectra2File.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewRamanView1Row() As RamanView1Row
            Return CType(Me.NewRow,RamanView1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RamanView1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RamanView1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RamanView1RowChangedEvent) Is Nothing) Then
                RaiseEvent RamanView1RowChanged(Me, New RamanView1RowChangeEvent(CType(e.Row,RamanView1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RamanView1RowChangingEvent) Is Nothing) Then
                RaiseEvent RamanView1RowChanging(Me, New RamanView1RowChangeEvent(CType(e.Row,RamanView1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RamanView1RowDeletedEvent) Is Nothing) Then
                RaiseEvent RamanView1RowDeleted(Me, New RamanView1RowChangeEvent(CType(e.Row,RamanView1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RamanView1RowDeletingEvent) Is Nothing) Then
                RaiseEvent RamanView1RowDeleting(Me, New RamanView1RowChangeEvent(CType(e.Row,RamanView1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveRamanView1Row(ByVal row As RamanView1Row)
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
            attribute2.FixedValue = "RamanView1DataTable"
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
    Partial Public Class RamanView2DataTable
        Inherits Global.System.Data.TypedTableBase(Of RamanView2Row)
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnPublished As Global.System.Data.DataColumn
        
        Private columnGem As Global.System.Data.DataColumn
        
        Private columnSpecies As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnTypeClassification As Global.System.Data.DataColumn
        
        Private columnColor As Global.System.Data.DataColumn
        
        Private columnWeightCt As Global.System.Data.DataColumn
        
        Private columnGemMemo As Global.System.Data.DataColumn
        
        Private columnSpectraMemo As Global.System.Data.DataColumn
        
        Private columnLocality As Global.System.Data.DataColumn
        
        Private columnSynthetisationMethod As Global.System.Data.DataColumn
        
        Private columnTreatments As Global.System.Data.DataColumn
        
        Private columnImage As Global.System.Data.DataColumn
        
        Private columnSpectrometer As Global.System.Data.DataColumn
        
        Private columnIntegrationTime As Global.System.Data.DataColumn
        
        Private columnAverages As Global.System.Data.DataColumn
        
        Private columnTemperature As Global.System.Data.DataColumn
        
        Private columnSpectra1File As Global.System.Data.DataColumn
        
        Private columnSpectrometer2 As Global.System.Data.DataColumn
        
        Private columnIntegrationTime2 As Global.System.Data.DataColumn
        
        Private columnAverages2 As Global.System.Data.DataColumn
        
        Private columnTemperature2 As Global.System.Data.DataColumn
        
        Private columnSpectra2File As Global.System.Data.DataColumn
        
        Private columnSpectra1RRUFFReference1 As Global.System.Data.DataColumn
        
        Private columnSpectra1RRUFFReference2 As Global.System.Data.DataColumn
        
        Private columnSpectra1RRUFFReference3 As Global.System.Data.DataColumn
        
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
        
        Private columnSpectrometerName2 As Global.System.Data.DataColumn
        
        Private columnSlit2 As Global.System.Data.DataColumn
        
        Private columnRangeMin2 As Global.System.Data.DataColumn
        
        Private columnRangeMax2 As Global.System.Data.DataColumn
        
        Private columnFWHMMercuryNm2 As Global.System.Data.DataColumn
        
        Private columnFWHMMercuryCm12 As Global.System.Data.DataColumn
        
        Private columnLaserWavelenght2 As Global.System.Data.DataColumn
        
        Private columnLaserPowermW2 As Global.System.Data.DataColumn
        
        Private columnObjectiveZoom2 As Global.System.Data.DataColumn
        
        Private columnGrid2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RamanView2"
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
        Public ReadOnly Property PublishedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPublished
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SpeciesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpecies
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class QuavaLiaDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RamanSpectrometersRow
        Inherits Global.System.Data.DataRow
        
        Private tableRamanSpectrometers As RamanSpectrometersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsObjectiveZoomNull() As Boolean
            Return Me.IsNull(Me.tableRamanSpectrometers.ObjectiveZoomColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetObjectiveZoomNull()
            Me(Me.tableRamanSpectrometers.ObjectiveZoomColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGridNull() As Boolean
            Return Me.IsNull(Me.tableRamanSpectrometers.GridColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGridNull()
            Me(Me.tableRamanSpectrometers.GridColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RamanView1Row
        Inherits Global.System.Data.DataRow
        
        Private tableRamanView1 As RamanView1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRamanView1 = CType(Me.Table,RamanView1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gem() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.GemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gem' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.GemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Species() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.SpeciesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Species' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.SpeciesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property [Type]() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.TypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Color() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.ColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.ColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WeightCt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.WeightCtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WeightCt' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.WeightCtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GemMemo() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.GemMemoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GemMemo' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.GemMemoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Locality() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.LocalityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Locality' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.LocalityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SynthetisationMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.SynthetisationMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SynthetisationMethod' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.SynthetisationMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectrometer() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.SpectrometerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectrometer' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.SpectrometerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Image() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.ImageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Image' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.ImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra1File() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.Spectra1FileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra1File' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.Spectra1FileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpectraMemo() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.SpectraMemoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpectraMemo' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.SpectraMemoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra1RRUFFReference1() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.Spectra1RRUFFReference1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra1RRUFFReference1' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.Spectra1RRUFFReference1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra1RRUFFReference2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.Spectra1RRUFFReference2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra1RRUFFReference2' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.Spectra1RRUFFReference2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra1RRUFFReference3() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.Spectra1RRUFFReference3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra1RRUFFReference3' in table 'RamanView1' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.Spectra1RRUFFReference3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TypeClassification() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.TypeClassificationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TypeClassification' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.TypeClassificationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpectrometerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.SpectrometerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpectrometerName' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.SpectrometerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Slit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.SlitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Slit' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.SlitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RangeMin() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.RangeMinColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RangeMin' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.RangeMinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RangeMax() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.RangeMaxColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RangeMax' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.RangeMaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FWHMMercuryNm() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.FWHMMercuryNmColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FWHMMercuryNm' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.FWHMMercuryNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LaserWavelenght() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.LaserWavelenghtColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LaserWavelenght' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.LaserWavelenghtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LaserPowermW() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.LaserPowermWColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LaserPowermW' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.LaserPowermWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjectiveZoom() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.ObjectiveZoomColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjectiveZoom' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.ObjectiveZoomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Published() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.PublishedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Published' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.PublishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Treatments() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.TreatmentsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Treatments' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.TreatmentsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Grid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.GridColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grid' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.GridColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Temperature() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.TemperatureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Temperature' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.TemperatureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IntegrationTime() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.IntegrationTimeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IntegrationTime' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.IntegrationTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra2File() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.Spectra2FileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra2File' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.Spectra2FileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FWHMMercuryCm1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.FWHMMercuryCm1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FWHMMercuryCm1' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.FWHMMercuryCm1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Averages() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView1.AveragesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Averages' in table 'RamanView1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView1.AveragesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableRamanView1.idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetidNull()
            Me(Me.tableRamanView1.idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGemNull() As Boolean
            Return Me.IsNull(Me.tableRamanView1.GemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGemNull()
            Me(Me.tableRamanView1.GemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSpeciesNull() As Boolean
            Return Me.IsNull(Me.tableRamanView1.SpeciesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSpeciesNull()
            Me(Me.tableRamanView1.SpeciesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableRamanView1.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTypeNull()
            Me(Me.tableRamanView1.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class

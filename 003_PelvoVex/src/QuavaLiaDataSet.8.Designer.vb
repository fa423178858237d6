Option Strict Off
Option Explicit On

Partial Public Class QuavaLiaDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RamanView2Row
        Inherits Global.System.Data.DataRow
        
        Private tableRamanView2 As RamanView2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Image() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.ImageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Image' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.ImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectrometer() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.SpectrometerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectrometer' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.SpectrometerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IntegrationTime() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.IntegrationTimeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IntegrationTime' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.IntegrationTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Averages() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.AveragesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Averages' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.AveragesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Temperature() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.TemperatureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Temperature' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.TemperatureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra1File() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Spectra1FileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra1File' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Spectra1FileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectrometer2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Spectrometer2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectrometer2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Spectrometer2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IntegrationTime2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.IntegrationTime2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IntegrationTime2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.IntegrationTime2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Averages2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Averages2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Averages2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Averages2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Temperature2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Temperature2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Temperature2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Temperature2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra2File() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Spectra2FileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra2File' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Spectra2FileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra1RRUFFReference1() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Spectra1RRUFFReference1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra1RRUFFReference1' in table 'RamanView2' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Spectra1RRUFFReference1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra1RRUFFReference2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Spectra1RRUFFReference2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra1RRUFFReference2' in table 'RamanView2' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Spectra1RRUFFReference2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Spectra1RRUFFReference3() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Spectra1RRUFFReference3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spectra1RRUFFReference3' in table 'RamanView2' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Spectra1RRUFFReference3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpectrometerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.SpectrometerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpectrometerName' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.SpectrometerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Slit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.SlitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Slit' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.SlitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RangeMin() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.RangeMinColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RangeMin' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.RangeMinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RangeMax() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.RangeMaxColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RangeMax' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.RangeMaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FWHMMercuryNm() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.FWHMMercuryNmColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FWHMMercuryNm' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.FWHMMercuryNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FWHMMercuryCm1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.FWHMMercuryCm1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FWHMMercuryCm1' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.FWHMMercuryCm1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LaserWavelenght() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.LaserWavelenghtColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LaserWavelenght' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.LaserWavelenghtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LaserPowermW() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.LaserPowermWColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LaserPowermW' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.LaserPowermWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjectiveZoom() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.ObjectiveZoomColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjectiveZoom' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.ObjectiveZoomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Grid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.GridColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grid' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.GridColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpectrometerName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.SpectrometerName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpectrometerName2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.SpectrometerName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Slit2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Slit2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Slit2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Slit2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RangeMin2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.RangeMin2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RangeMin2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.RangeMin2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RangeMax2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.RangeMax2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RangeMax2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.RangeMax2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FWHMMercuryNm2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.FWHMMercuryNm2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FWHMMercuryNm2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.FWHMMercuryNm2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FWHMMercuryCm12() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.FWHMMercuryCm12Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FWHMMercuryCm12' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.FWHMMercuryCm12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LaserWavelenght2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.LaserWavelenght2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LaserWavelenght2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.LaserWavelenght2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LaserPowermW2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.LaserPowermW2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LaserPowermW2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.LaserPowermW2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjectiveZoom2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.ObjectiveZoom2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObjectiveZoom2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.ObjectiveZoom2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Grid2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRamanView2.Grid2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grid2' in table 'RamanView2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRamanView2.Grid2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableRamanView2.idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetidNull()
            Me(Me.tableRamanView2.idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPublishedNull() As Boolean
            Return Me.IsNull(Me.tableRamanView2.PublishedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPublishedNull()
            Me(Me.tableRamanView2.PublishedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGemNull() As Boolean
            Return Me.IsNull(Me.tableRamanView2.GemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGemNull()
            Me(Me.tableRamanView2.GemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSpeciesNull() As Boolean
            Return Me.IsNull(Me.tableRamanView2.SpeciesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSpeciesNull()
            Me(Me.tableRamanView2.SpeciesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableRamanView2.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTypeNull()
            Me(Me.tableRamanView2.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class

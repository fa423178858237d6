Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's own code on one user-interface thread with a message loop, as the program runs it.
''' Message boxes that the code shows are answered (Answer) and their texts kept in Messages.
''' </summary>
Public Module Ui

    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Private Host As Form
    Private WithEvents Watcher As System.Windows.Forms.Timer

    ''' <summary>Runs body on the user-interface thread and rethrows what it throws.</summary>
    Public Sub Run(body As Action)
        If Host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    Host = New Form With {.ShowInTaskbar = False}
                                    Dim h = Host.Handle
                                    Watcher = New System.Windows.Forms.Timer With {.Interval = 100}
                                    Watcher.Start()
                                    ready.Set()
                                    Application.Run()
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            ready.WaitOne()
        End If
        Dim failure As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            body()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure.ToString(), failure)
    End Sub

    ''' <summary>Lets the message loop run for the given time, as a user waits.</summary>
    Public Sub Wait(milliseconds As Integer)
        Dim until = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Answer
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts the program once, as its start does (StartScreen, then Scan), and returns the main window.
    ''' LicenseAtStart tells whether the licence check opened the License form on the way.
    ''' </summary>
    Public Function StartProgram() As PelvoVex.Scan
        If OpenForm(Of PelvoVex.Scan)() Is Nothing Then
            Global.PelvoVex.My.MyProject.Forms.StartScreen.Show()
            Dim until = Now.AddSeconds(20)
            While OpenForm(Of PelvoVex.Scan)() Is Nothing OrElse Not OpenForm(Of PelvoVex.Scan)().Visible
                If Now > until Then Throw New TimeoutException("Scan did not open")
                Wait(100)
            End While
            Wait(1000)
            LicenseAtStart = OpenForm(Of PelvoVex.License)() IsNot Nothing
        End If
        Return OpenForm(Of PelvoVex.Scan)()
    End Function

    Public LicenseAtStart As Boolean

    ''' <summary>Pumps messages until the condition holds; False when the time is up first.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 15) As Boolean
        Dim until = Now.AddSeconds(seconds)
        While Not condition()
            If Now > until Then Return False
            Wait(100)
        End While
        Return True
    End Function

    ''' <summary>A new empty folder for one test's files.</summary>
    Public Function NewFolder() As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "pelvovex-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>Answers the next file dialog the program opens with the given file, as a user types it and presses Open/Save.</summary>
    Public Sub AnswerFileDialog(fileName As String)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   Dim ownerField As FieldInfo = Nothing
                                   Dim ft = f.GetType()
                                   While ownerField Is Nothing AndAlso ft IsNot Nothing
                                       ownerField = ft.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       ft = ft.BaseType
                                   End While
                                   Dim dlg = TryCast(ownerField?.GetValue(f), FileDialog)
                                   If dlg Is Nothing Then Continue For
                                   t.Stop()
                                   Dim box = CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg), ComboBox)
                                   Dim ok = CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg), Button)
                                   box.Text = fileName
                                   ok.PerformClick()
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The open form of the given type, or Nothing.</summary>
    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

End Module

''' <summary>
''' Service test of the shutter: opens and closes it the chosen number of times, each state held
''' for the chosen time.
''' </summary>
Public Class ShutterTest

    ''' <summary>
    ''' CyclesDone counts completed open-close pairs, and ShutterOpen tracks the last command sent.
    ''' </summary>
    Private CyclesDone As Integer = 0
    Private ShutterOpen As Boolean = False

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CyclesDone = 0
        ShutterOpen = False
        Label3.Text = "Cycles done: 0"
        ' Each tick holds one state, so a cycle takes two intervals; 500 ms gives one second per
        ' cycle.
        Timer1.Interval = CInt(NumericUpDown2.Value)
        Button1.Enabled = False
        Button2.Enabled = True
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Ticks alternate: one opens the shutter, and the next closes it and counts a cycle.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ShutterOpen = False Then
            OpenShutter(0)
            ShutterOpen = True
        Else
            CloseShutter()
            ShutterOpen = False
            CyclesDone += 1
            Label3.Text = "Cycles done: " & CyclesDone
            ' With three cycles set, the test stops on the sixth tick with the shutter closed.
            If CyclesDone >= NumericUpDown1.Value Then StopTest()
        End If
    End Sub

    Private Sub StopTest()
        Timer1.Stop()
        ' A stop in mid-cycle closes the shutter so it is not left open.
        If ShutterOpen Then
            CloseShutter()
            ShutterOpen = False
        End If
        Button1.Enabled = True
        Button2.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        StopTest()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub ShutterTest_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing the window during a run stops the timer and closes the shutter first.
        If Timer1.Enabled Then StopTest()
    End Sub

End Class

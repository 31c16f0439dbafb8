''' <summary>
''' Shows at the top of the main window whether the upload service answers. The check runs on a
''' worker thread once the control is loaded, so the window's start does not wait for it.
''' </summary>
Public Class ConnectStateView
    Inherits UserControl

    Private ReadOnly Status As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleRight, .Text = "Checking connection..."}

    Public Sub New()
        Controls.Add(Status)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Threading.ThreadPool.QueueUserWorkItem(
            Sub()
                Dim Watch As Stopwatch = Stopwatch.StartNew()
                Dim Answer As String = Describe(GotInternet(), Watch.ElapsedMilliseconds)
                Try
                    BeginInvoke(Sub() Status.Text = Answer)
                Catch ex As InvalidOperationException
                    ' The window was closed before the service answered.
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' The text shown once the check is done.
    ''' </summary>
    Protected Overridable Function Describe(ByVal Answered As Boolean, ByVal Milliseconds As Long) As String
        Return If(Answered, "Connected to the upload service", "Upload service not reachable")
    End Function
End Class

''' <summary>
''' Shows how long the upload service took to answer.
''' </summary>
Public Class ConnectQualityView
    Inherits ConnectStateView

    Protected Overrides Function Describe(ByVal Answered As Boolean, ByVal Milliseconds As Long) As String
        Return If(Answered, "Response time : " & Milliseconds & " ms", "No response")
    End Function
End Class

''' <summary>
''' The program's entry point runs with a user type on its command line, and the test records the
''' tab captions of the window it opens. The entry point blocks in its message loop, so it runs on
''' its own STA thread. An Application.Idle handler, added before the call, takes the first open
''' form once, joins its tab texts with "|" and closes it, which lets the entry point return. Shown
''' is written on that thread and read only after Join succeeds within 60 seconds. The empty case
''' passes no argument and expects the same tabs as "D".
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' The start, run as the program runs it with a user type on its command line, opens the
    ''' window with that user's tabs.
    ''' </summary>
    <Theory>
    <InlineData("D", "Validate Excel and Create ZIP|Upload ZIP File / File e-Return|Upload Files on Existing Receipt Number|Registration for Digital Signatures")>
    <InlineData("C", "Validate Excel and Create ZIP|Upload Files on Existing Receipt Number|Print Reports|Registration for Digital Signatures")>
    <InlineData("F", "Temporary Receipt/Zero Return|Validate Excel and Create ZIP|Upload Files|Print Reports|Registration for Digital Signatures")>
    <InlineData("", "Validate Excel and Create ZIP|Upload ZIP File / File e-Return|Upload Files on Existing Receipt Number|Registration for Digital Signatures")>
    Public Sub StartShowsTheTabsOfTheUserType(ByVal UserType As String, ByVal Tabs As String)
        Dim Shown As String = Nothing
        Dim Start As New Threading.Thread(
            Sub()
                Dim Inspect As EventHandler =
                    Sub()
                        If Shown Is Nothing AndAlso Application.OpenForms.Count > 0 Then
                            Dim Window As ReturnForm52A.MenuPage = CType(Application.OpenForms(0), ReturnForm52A.MenuPage)
                            Shown = String.Join("|", Window.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(Page) Page.Text))
                            Window.Close()
                        End If
                    End Sub
                AddHandler Application.Idle, Inspect
                GetType(ReturnForm52A.MenuPage).Assembly.EntryPoint.Invoke(Nothing, {If(UserType = "", New String() {}, {UserType})})
                RemoveHandler Application.Idle, Inspect
            End Sub)
        Start.SetApartmentState(Threading.ApartmentState.STA)
        Start.Start()
        Assert.True(Start.Join(60000))
        Assert.Equal(Tabs, Shown)
    End Sub

End Class

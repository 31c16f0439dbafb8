<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests need to run the program's own handlers as its user would.
''' </summary>
Friend Module TestSupport

    ''' <summary>
    ''' Writes ReturnForm52A.xlsx in a new folder, one sheet for each entry, and gives its path.
    ''' Each row is a string array; a sheet's first row is its header row.
    ''' </summary>
    Function WriteWorkbook(ByVal Sheets As Dictionary(Of String, String()())) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "Form52A-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Dim Workbook As New Dictionary(Of String, Object)
        For Each Entry In Sheets
            Workbook(Entry.Key) = Entry.Value.Select(Function(Row) Row.Select(Function(Cell, Column) New KeyValuePair(Of String, Object)("C" & Column, Cell)).ToDictionary(Function(Cell) Cell.Key, Function(Cell) Cell.Value)).ToList()
        Next
        Dim File As String = Path.Combine(Folder, "ReturnForm52A.xlsx")
        MiniExcelLibs.MiniExcel.SaveAs(File, Workbook, printHeader:=False)
        Return File
    End Function

    ''' <summary>
    ''' A sheet with its marker after the last field column, and the given data rows.
    ''' </summary>
    Function Sheet(ByVal Columns As Integer, ByVal ParamArray Rows()() As String) As String()()
        Dim Header(Columns) As String
        For Column As Integer = 0 To Columns - 1
            Header(Column) = "Column" & (Column + 1)
        Next
        Header(Columns) = "NICSO"
        Return {Header}.Concat(Rows.Select(Function(Row) Row.Concat({""}).ToArray())).ToArray()
    End Function

    ''' <summary>
    ''' The main window, shown, as the start makes it with the given user type on the command line.
    ''' </summary>
    Function OpenWindow(ByVal UserType As String) As ReturnForm52A.MenuPage
        GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(ReturnForm52A.My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)({UserType}))
        Dim Window As New ReturnForm52A.MenuPage
        Window.Show()
        Return Window
    End Function

    ''' <summary>
    ''' Closes every window that a test left open.
    ''' </summary>
    Sub CloseWindows()
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Open.Close()
        Next
    End Sub

    ''' <summary>
    ''' Raises a link's LinkClicked or a button's Click, as a click of the user does.
    ''' </summary>
    Sub Click(ByVal Target As Control)
        If TypeOf Target Is LinkLabel Then
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {New LinkLabelLinkClickedEventArgs(CType(Target, LinkLabel).Links(0))})
        Else
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
        End If
    End Sub

End Module

''' <summary>
''' While it lives, answers the dialogs that a handler opens as its user would: a message box with
''' the given answer, keeping its text in Messages; a file or folder dialog with what was set in
''' it beforehand, or with its Cancel button when the answer is Cancel.
''' </summary>
Friend Class DialogAnswers
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Ticker As New Timer With {.Interval = 50}

    Public Sub New(Optional ByVal Answer As DialogResult = DialogResult.OK)
        AddHandler Ticker.Tick,
            Sub()
                For Each Dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Dialog.GetType().Name = "MessageBoxForm" AndAlso Dialog.Visible Then
                        Messages.Add(CStr(Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dialog)))
                        Dialog.DialogResult = Answer
                    ElseIf Dialog.GetType().Name = "DialogForm" AndAlso Dialog.Visible Then
                        Dim Buttons As IEnumerable(Of Button) = Dialog.Controls.Cast(Of Control)().SelectMany(Function(C) {C}.Concat(C.Controls.Cast(Of Control)())).OfType(Of Button)()
                        Buttons.First(Function(B) If(Answer = DialogResult.Cancel, B.Text = "Cancel", B.Text.Replace("&", "") = "Open" OrElse B.Text = "OK")).PerformClick()
                    End If
                Next
            End Sub
        Ticker.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class

''' <summary>
''' A new self-signed certificate, made with openssl, in the current user's "My" store while it
''' lives.
''' </summary>
Friend Class TestCertificate
    Implements IDisposable

    Public ReadOnly Certificate As X509Certificate2

    Public Sub New()
        Dim File As String = Path.GetTempFileName()
        Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("openssl", "req -x509 -newkey rsa:2048 -nodes -keyout " & File & ".key -outform DER -out " & File & " -days 30 -subj /CN=Dealer" & Guid.NewGuid().ToString("N")) With {.UseShellExecute = False, .RedirectStandardError = True}).WaitForExit()
        Certificate = New X509Certificate2(File)
        Using Store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            Store.Open(OpenFlags.ReadWrite)
            Store.Add(Certificate)
        End Using
    End Sub

    ''' <summary>
    ''' The index of this certificate in a certificate box of the window.
    ''' </summary>
    Public Function IndexIn(ByVal Certificates As ComboBox) As Integer
        Return Certificates.Items.Cast(Of ListItem)().ToList().FindIndex(Function(Item) Item.Value = Certificate.SerialNumber & "," & Certificate.Thumbprint)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Using Store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            Store.Open(OpenFlags.ReadWrite)
            Store.Remove(Certificate)
        End Using
    End Sub
End Class

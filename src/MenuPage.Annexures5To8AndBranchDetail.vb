' Click handlers that check one sheet of the workbook chosen in OpenFileDialog1 and report the
' result on the form. Each sheet handler accepts only a file named RETURNFORM52A.XLSX in any
' letter case. It then makes sure the Form52AErrors, XML and ZIP subfolders exist beside the file,
' has ChkValidExcelFile confirm the sheet, loads the rows with SqlDataFunctions.LoadData and hands
' them to CheckValues with four position-matched column lists. The Annexure_8 and Branch_Detail
' handlers pass their values to ValidateSheet, which runs the same steps. All handlers share the
' fso1, SQL and lblerr fields, so lblerr shows only the message of the most recent run.
Imports System.Xml
Imports System.Web.Services

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the Annexure_5 sheet against seven columns. The four lists below are read by
    ''' position, so index 2 across them is the tuple ("Char", "200", "Commodity Name", "CommName");
    ''' adding or moving a column means changing all four lists and the count given to
    ''' ChkValidExcelFile together.
    ''' </summary>
    Private Sub lnkAnnexure5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure5.LinkClicked

        Dim DBArrayList As ArrayList
        Dim dataArrayList As ArrayList
        Dim exArrayList As ArrayList
        Dim XMLArrayList As ArrayList

        Try

            ' A new FileSystemObject is created on every click and kept in the shared fso1 field;
            ' it is only used here for the folder checks.
            fso1 = New Scripting.FileSystemObject

            ' UCase makes the comparison case-insensitive, so "returnform52a.xlsx" passes while
            ' any other name, even a renamed copy of the same workbook, stops here before any
            ' folder is created.
            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            ' The three subfolders are created next to the workbook before validation, because the
            ' messages below send the user to Form52AErrors and XML in that same folder. The
            ' FolderExists test keeps repeated clicks from trying to create a folder that already
            ' exists.
            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If

            ' The third argument matches the number of entries in each column list below (7 here,
            ' 5 for Annexure_6, 9 for Annexure_7a, 5 for Annexure_7b, 4 for Annexure_7c). On a
            ' False result the handler stops before touching the loaded data, and the sheet's
            ' status link and picture are left as they were.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_5", 7) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' Clear and Dispose run on the previous value before LoadData's result replaces it. If
            ' LoadData throws, the catch block reports it and the cleared value stays in place.
            dt.Clear()
            dt.Dispose()

            ' The query is stored in the shared SQL field and the sheet name in brackets with a
            ' trailing "$" selects the whole worksheet; LoadData also gets the plain sheet name.
            SQL = "SELECT * FROM [Annexure_5$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_5")

            ' Fresh lists are built on each click, so nothing carries over from an earlier
            ' validation of this or another sheet.
            DBArrayList = New ArrayList
            dataArrayList = New ArrayList
            exArrayList = New ArrayList
            XMLArrayList = New ArrayList

            ' First list: one type tag per column. TIN and AYear are the first two tags in every
            ' sheet handled here.
            DBArrayList.Add("TIN")
            DBArrayList.Add("AYear")
            DBArrayList.Add("Char")
            DBArrayList.Add("Number")
            DBArrayList.Add("Number")
            DBArrayList.Add("Number")
            DBArrayList.Add("Number")

            ' Second list: one number per column, kept as text, in the same order as the type
            ' tags.
            dataArrayList.Add("11")
            dataArrayList.Add("9")
            dataArrayList.Add("200")
            dataArrayList.Add("18")
            dataArrayList.Add("18")
            dataArrayList.Add("18")
            dataArrayList.Add("18")

            ' Third list: the readable column labels handed to CheckValues alongside the tags.
            exArrayList.Add("Dealer TIN")
            exArrayList.Add("Assessment Year")
            exArrayList.Add("Commodity Name")
            exArrayList.Add("Vat goods Turnover on sale")
            exArrayList.Add("Non-Vat goods Turnover on sale")
            exArrayList.Add("Tax Rate")
            exArrayList.Add("Sale Tax Amount")

            ' Fourth list: the element names handed to CheckValues for the XML output, again one
            ' per column in the same order.
            XMLArrayList.Add("DealerTin")
            XMLArrayList.Add("AssYear")
            XMLArrayList.Add("CommName")
            XMLArrayList.Add("VatgoodsTurnover")
            XMLArrayList.Add("NonvatgoodsTurnover")
            XMLArrayList.Add("TaxRate")
            XMLArrayList.Add("SaleTaxAmount")

            ' An empty sheet only changes the status link text. lblerr and the picture box keep
            ' whatever an earlier run left, and CheckValues is never called.
            If dt.Rows.Count = 0 Then
                LinkAnnx5.Text = "No Data Found.."
                Exit Sub
            End If

            ' CheckValues gets the loaded rows, the four lists, the sheet name and the workbook's
            ' folder. Its Boolean decides which of the two status layouts below is shown.
            If CheckValues(dt, DBArrayList, dataArrayList, exArrayList, XMLArrayList, "Annexure_5", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "Form52AErrors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx5.Enabled = True
                LinkAnnx5.Text = "Remove Errors"
                PB7.Visible = True
                PB7.Image = PB7.ErrorImage
            Else
                lblerr.Text = "XML Files created at" & " " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' After a successful run the link is disabled, so it cannot be clicked again until
                ' something else re-enables it; the error branch keeps it enabled and relabels it
                ' "Remove Errors".
                LinkAnnx5.Enabled = False
                LinkAnnx5.Text = "Success"
                LinkAnnx5.ForeColor = Color.Green
                PB7.Visible = True
                ' NormalImage reloads the picture the form designer stored for PB7, undoing an
                ' ErrorImage left by an earlier failed run.
                PB7.Image = NormalImage(PB7)
            End If

        Catch ex As Exception
            ' Every exception from the steps above, including file access and LoadData failures,
            ' ends up in this one generic message; the exception itself is not shown or logged
            ' here.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Checks Annexure_6 against five columns with the same steps as the Annexure_5 handler,
    ''' reporting on LinkAnnx6 and PB8.
    ''' </summary>
    Private Sub lnkAnnexure6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure6.LinkClicked

        Dim DBArrayList As ArrayList
        Dim dataArrayList As ArrayList
        Dim exArrayList As ArrayList
        Dim XMLArrayList As ArrayList

        Try

            fso1 = New Scripting.FileSystemObject

            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If

            ' 5 is the length of each of the four lists below.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_6", 5) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Annexure_6$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_6")

            DBArrayList = New ArrayList
            dataArrayList = New ArrayList
            exArrayList = New ArrayList
            XMLArrayList = New ArrayList

            ' Two "Char" columns follow the TIN and year columns here, with numbers "6" and "250"
            ' in the second list.
            DBArrayList.Add("TIN")
            DBArrayList.Add("AYear")
            DBArrayList.Add("Char")
            DBArrayList.Add("Char")
            DBArrayList.Add("Number")


            dataArrayList.Add("11")
            dataArrayList.Add("9")
            dataArrayList.Add("6")
            dataArrayList.Add("250")
            dataArrayList.Add("18")


            exArrayList.Add("Dealer TIN")
            exArrayList.Add("Assessment Year")
            exArrayList.Add("Code")
            ' The fourth column has an empty label and an empty element name; these entries still
            ' take up position 3, so the lists stay five long and aligned.
            exArrayList.Add("")
            exArrayList.Add("Amount")


            XMLArrayList.Add("DealerTin")
            XMLArrayList.Add("AssYear")
            XMLArrayList.Add("Code")
            XMLArrayList.Add("")
            XMLArrayList.Add("Amount")

            ' Same empty-sheet exit as the other handlers; only LinkAnnx6 text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnx6.Text = "No Data Found.."
                Exit Sub
            End If

            If CheckValues(dt, DBArrayList, dataArrayList, exArrayList, XMLArrayList, "Annexure_6", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "Form52AErrors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx6.Enabled = True
                LinkAnnx6.Text = "Remove Errors"
                PB8.Visible = True
                PB8.Image = PB8.ErrorImage
            Else
                lblerr.Text = "XML Files created at" & " " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkAnnx6.Enabled = False
                LinkAnnx6.Text = "Success"
                LinkAnnx6.ForeColor = Color.Green
                PB8.Visible = True
                PB8.Image = NormalImage(PB8)
            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Checks Annexure_7a against nine columns, the widest sheet in this file, reporting on
    ''' LinkAnnx7a and PB9.
    ''' </summary>
    Private Sub lnkAnnexure7a_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure7a.LinkClicked

        Dim DBArrayList As ArrayList
        Dim dataArrayList As ArrayList
        Dim exArrayList As ArrayList
        Dim XMLArrayList As ArrayList

        Try

            fso1 = New Scripting.FileSystemObject

            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If

            ' 9 matches the nine entries in each list below.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_7a", 9) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Annexure_7a$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_7a")

            DBArrayList = New ArrayList
            dataArrayList = New ArrayList
            exArrayList = New ArrayList
            XMLArrayList = New ArrayList

            DBArrayList.Add("TIN")
            DBArrayList.Add("AYear")
            DBArrayList.Add("Char")
            DBArrayList.Add("Number")
            DBArrayList.Add("Char")
            ' Column index 5 is the only "Date" column among the sheets in this file; its tuple is
            ' ("Date", "10", "Date", "Date").
            DBArrayList.Add("Date")
            DBArrayList.Add("Char")
            DBArrayList.Add("Char")
            DBArrayList.Add("Char")

            dataArrayList.Add("11")
            dataArrayList.Add("9")
            dataArrayList.Add("3")
            dataArrayList.Add("18")
            dataArrayList.Add("20")
            dataArrayList.Add("10")
            dataArrayList.Add("200")
            dataArrayList.Add("250")
            dataArrayList.Add("250")

            exArrayList.Add("Dealer TIN")
            exArrayList.Add("Assessment Year")
            exArrayList.Add("Month")
            exArrayList.Add("Amount")
            exArrayList.Add("TC Number")
            exArrayList.Add("Date")
            exArrayList.Add("Name of Bank")
            exArrayList.Add("Name  of  the  Branch")
            exArrayList.Add("Address  of  the  Branch")

            XMLArrayList.Add("DealerTin")
            XMLArrayList.Add("AssYear")
            XMLArrayList.Add("Month")
            XMLArrayList.Add("Amount")
            XMLArrayList.Add("TCno")
            XMLArrayList.Add("Date")
            XMLArrayList.Add("BankName")
            XMLArrayList.Add("Name_Branch")
            XMLArrayList.Add("Address_Branch")

           
            ' Rows are counted only after the lists are built, so an empty sheet costs the list
            ' setup but nothing more.
            If dt.Rows.Count = 0 Then
                LinkAnnx7a.Text = "No Data Found.."
                Exit Sub
            End If

            If CheckValues(dt, DBArrayList, dataArrayList, exArrayList, XMLArrayList, "Annexure_7a", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "Form52AErrors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx7a.Enabled = True
                LinkAnnx7a.Text = "Remove Errors"
                PB9.Visible = True
                PB9.Image = PB9.ErrorImage
            Else
                lblerr.Text = "XML Files created at" & " " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkAnnx7a.Enabled = False
                LinkAnnx7a.Text = "Success"
                LinkAnnx7a.ForeColor = Color.Green
                PB9.Visible = True
                PB9.Image = NormalImage(PB9)
            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Checks Annexure_7b against five columns, reporting on LinkAnnx7b and PB10.
    ''' </summary>
    Private Sub lnkAnnexure7b_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure7b.LinkClicked

        Dim DBArrayList As ArrayList
        Dim dataArrayList As ArrayList
        Dim exArrayList As ArrayList
        Dim XMLArrayList As ArrayList

        Try

            fso1 = New Scripting.FileSystemObject

            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If

            ' 5 matches the five entries in each list below.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_7b", 5) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Annexure_7b$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_7b")

            DBArrayList = New ArrayList
            dataArrayList = New ArrayList
            exArrayList = New ArrayList
            XMLArrayList = New ArrayList

            DBArrayList.Add("TIN")
            DBArrayList.Add("AYear")
            DBArrayList.Add("Char")
            DBArrayList.Add("Number")
            DBArrayList.Add("Char")

            dataArrayList.Add("11")
            dataArrayList.Add("9")
            dataArrayList.Add("3")
            dataArrayList.Add("18")
            ' The last column is a "Char" with number "4", labelled as the year from which the
            ' amount was adjusted.
            dataArrayList.Add("4")
          

            exArrayList.Add("Dealer TIN")
            exArrayList.Add("Assessment Year")
            exArrayList.Add("Month in  which adjusted")
            exArrayList.Add("Amount")
            exArrayList.Add("Year from which adjusted")
           

            XMLArrayList.Add("DealerTin")
            XMLArrayList.Add("AssYear")
            XMLArrayList.Add("Month")
            XMLArrayList.Add("Amount")
            XMLArrayList.Add("Year")
          
            If dt.Rows.Count = 0 Then
                LinkAnnx7b.Text = "No Data Found.."
                Exit Sub
            End If

            If CheckValues(dt, DBArrayList, dataArrayList, exArrayList, XMLArrayList, "Annexure_7b", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "Form52AErrors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx7b.Enabled = True
                LinkAnnx7b.Text = "Remove Errors"
                PB10.Visible = True
                PB10.Image = PB10.ErrorImage
            Else
                lblerr.Text = "XML Files created at" & " " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkAnnx7b.Enabled = False
                LinkAnnx7b.Text = "Success"
                LinkAnnx7b.ForeColor = Color.Green
                PB10.Visible = True
                PB10.Image = NormalImage(PB10)
            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Checks Annexure_7c against four columns, reporting on LinkAnnx7c and PB11. LinkAnnx7c is
    ''' also wired to RemoveErrors_LinkClicked, so clicking it while it reads "Remove Errors" opens
    ''' the grid.
    ''' </summary>
    Private Sub lnkAnnexure7c_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure7c.LinkClicked

        Dim DBArrayList As ArrayList
        Dim dataArrayList As ArrayList
        Dim exArrayList As ArrayList
        Dim XMLArrayList As ArrayList

        Try

            fso1 = New Scripting.FileSystemObject

            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If fso1.FolderExists(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") = False Then
                fso1.CreateFolder(System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If

            ' 4 matches the four entries in each list below.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_7c", 4) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Annexure_7c$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_7c")

            DBArrayList = New ArrayList
            dataArrayList = New ArrayList
            exArrayList = New ArrayList
            XMLArrayList = New ArrayList

            ' After the two key columns, both remaining columns are "Number" with "18" in the
            ' second list.
            DBArrayList.Add("TIN")
            DBArrayList.Add("AYear")
            DBArrayList.Add("Number")
            DBArrayList.Add("Number")

            dataArrayList.Add("11")
            dataArrayList.Add("9")
            dataArrayList.Add("18")
            dataArrayList.Add("18")

            exArrayList.Add("Dealer TIN")
            exArrayList.Add("Assessment Year")
            exArrayList.Add("Deposi in Treasury/Bank")
            exArrayList.Add("Deposit  by adjustment")

            XMLArrayList.Add("DealerTin")
            XMLArrayList.Add("AssYear")
            XMLArrayList.Add("AmountDeposited_Treasury_Bank")
            XMLArrayList.Add("Deposit_adjustment")


            ' Same empty-sheet exit: only LinkAnnx7c text changes.
            If dt.Rows.Count = 0 Then
                LinkAnnx7c.Text = "No Data Found.."
                Exit Sub
            End If

            If CheckValues(dt, DBArrayList, dataArrayList, exArrayList, XMLArrayList, "Annexure_7c", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "Form52AErrors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx7c.Enabled = True
                LinkAnnx7c.Text = "Remove Errors"
                PB11.Visible = True
                PB11.Image = PB11.ErrorImage
            Else
                lblerr.Text = "XML Files created at" & " " & System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName).ToString & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkAnnx7c.Enabled = False
                LinkAnnx7c.Text = "Success"
                LinkAnnx7c.ForeColor = Color.Green
                PB11.Visible = True
                PB11.Image = NormalImage(PB11)
            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Annexure_8, the tax payable and how it was settled, with the 7 columns that
    ''' GridData.ValidateData checks it with, reported on LinkAnnx8 and PB12.
    ''' </summary>
    Private Sub lnkAnnexure8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure8.LinkClicked
        ' ChkValidExcelFile inside ValidateSheet gets DBArrayList.Count, which is 7 for these
        ' lists. Each list is a New ArrayList built per click, so CheckValues never sees lists
        ' left from an earlier run.
        ValidateSheet("Annexure_8", "SELECT * FROM [Annexure_8$]", LinkAnnx8, PB12,
                      New ArrayList From {"TIN", "AYear", "Number", "Number", "Number", "Number", "Number"},
                      New ArrayList From {"11", "9", "18", "18", "18", "18", "18"},
                      New ArrayList From {"Dealer TIN", "Assessment Year", "Tax Payable", "ITC  adjusted", "Net  payable", "Tax deposited/adjusted", "Demand/Refund"},
                      New ArrayList From {"DealerTin", "AssYear", "Tax_Payable", "ITC_adjusted", "Net_payable", "Tax_deposited_adjusted", "Demand_Refund"})
    End Sub

    ''' <summary>
    ''' Branch_Detail, the dealer's branches, with the 4 columns that GridData.ValidateData checks
    ''' it with, reported on Linkbranchdetail and PB13.
    ''' </summary>
    Private Sub lnkBranchDetail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBranchDetail.LinkClicked
        ' Four entries per list, so ValidateSheet passes 4 as the column count.
        ValidateSheet("Branch_Detail", "SELECT * FROM [Branch_Detail$]", Linkbranchdetail, PB13,
                      New ArrayList From {"TIN", "AYear", "Char", "Char"},
                      New ArrayList From {"11", "9", "200", "250"},
                      New ArrayList From {"Dealer TIN", "Assessment Year", "Branch Name", "Branch Address"},
                      New ArrayList From {"DealerTin", "AssYear", "BranchName", "BranchAddress"})
    End Sub

    ''' <summary>
    ''' The steps of the annexure handlers above for one sheet, with its four parallel column
    ''' lists; the sheet's marker sits in the column after the last listed one. The result is
    ''' shown on StatusLink and StatusPicture.
    ''' </summary>
    Private Sub ValidateSheet(ByVal Sheet As String, ByVal Query As String, ByVal StatusLink As LinkLabel, ByVal StatusPicture As PictureBox, ByVal DBArrayList As ArrayList, ByVal dataArrayList As ArrayList, ByVal exArrayList As ArrayList, ByVal XMLArrayList As ArrayList)
        ' One Try covers every step, so any exception ends in the same message as in the longer
        ' handlers.
        Try
            fso1 = New Scripting.FileSystemObject

            ' Same case-insensitive file-name gate as in each handler above; the folders are not
            ' created for any other file.
            If UCase(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            ' The workbook's folder is computed once and reused for the subfolders, for
            ' CheckValues and for both status messages.
            Dim Folder As String = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            ' Creating all three folders in a loop gives the same result as the three separate
            ' checks in the longer handlers.
            For Each SubFolder As String In {"Form52AErrors", "XML", "ZIP"}
                If fso1.FolderExists(Folder & "\" & SubFolder) = False Then
                    fso1.CreateFolder(Folder & "\" & SubFolder)
                End If
            Next

            ' Deriving the count from DBArrayList.Count keeps it equal to the list length, e.g. 7
            ' for Annexure_8 and 4 for Branch_Detail, where the longer handlers write it out by
            ' hand.
            If ChkValidExcelFile(OpenFileDialog1.FileName, Sheet, DBArrayList.Count) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' As in the handlers above, the old value is cleared and disposed before the new load.
            ' Query is passed in whole, so the caller must name the same sheet in Query and Sheet.
            dt.Clear()
            dt.Dispose()
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, Query, Sheet)

            ' An empty sheet returns after setting only StatusLink's text, before CheckValues
            ' runs.
            If dt.Rows.Count = 0 Then
                StatusLink.Text = "No Data Found.."
                Exit Sub
            End If

            ' CheckValues gets the same arguments as in the longer handlers, with Folder standing
            ' in for the repeated GetDirectoryName calls.
            If CheckValues(dt, DBArrayList, dataArrayList, exArrayList, XMLArrayList, Sheet, Folder) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & Folder & "\" & "Form52AErrors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                StatusLink.Enabled = True
                StatusLink.Text = "Remove Errors"
                StatusPicture.Visible = True
                ' ErrorImage is the PictureBox's built-in error picture, so the failure picture
                ' needs no resource of its own.
                StatusPicture.Image = StatusPicture.ErrorImage
            Else
                lblerr.Text = "XML Files created at" & " " & Folder & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' On success the link is disabled and turned green. For Annexure_8 and
                ' Branch_Detail this also stops RemoveErrors_LinkClicked from firing on it.
                StatusLink.Enabled = False
                StatusLink.Text = "Success"
                StatusLink.ForeColor = Color.Green
                StatusPicture.Visible = True
                ' The picture's own Name picks the designer resource, so any status picture with a
                ' designer image works here without extra code.
                StatusPicture.Image = NormalImage(StatusPicture)
            End If

        Catch ex As Exception
            ' Same generic message as the other handlers; the caught exception is discarded.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The image that the form's designer gives a status picture, which a failed run replaced with
    ''' its ErrorImage.
    ''' </summary>
    Private Function NormalImage(ByVal StatusPicture As PictureBox) As System.Drawing.Image
        ' The resource key is the control name plus ".Image", e.g. "PB12.Image" for PB12.
        ' GetObject returns Nothing for a missing key and CType passes it through, so the picture
        ' box would then show no image.
        Return CType(New System.ComponentModel.ComponentResourceManager(GetType(MenuPage)).GetObject(StatusPicture.Name & ".Image"), System.Drawing.Image)
    End Function

    ''' <summary>
    ''' A status link that reads "Remove Errors" opens its sheet in GridData with the rows and cells
    ''' that failed coloured, so that the user corrects them there and validates again.
    ''' </summary>
    Private Sub RemoveErrors_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Linkmain.LinkClicked, LinkAnnx7c.LinkClicked, LinkAnnx8.LinkClicked, Linkbranchdetail.LinkClicked
        ' Handles four links at once, and the sender is compared by reference to choose which
        ' sheet and which pair of error values to load.
        Try
            ' A new GridData window is created and shown on every click, so repeated clicks open
            ' more than one grid.
            Dim Grid As New GridData
            Grid.Show()
            ' The sheet is loaded again from the workbook rather than reusing the rows from
            ' validation, so the grid shows the file as it is now.
            If sender Is Linkmain Then
                Grid.LoadDatagrid(SqlDataFunctions.LoadData(OpenFileDialog1.FileName, "SELECT * FROM [Main_Form$]", "Main_Form"), "Main_Form", RowErrMain, ColErrMain)
            ElseIf sender Is LinkAnnx7c Then
                Grid.LoadDatagrid(SqlDataFunctions.LoadData(OpenFileDialog1.FileName, "SELECT * FROM [Annexure_7c$]", "Annexure_7c"), "Annexure_7c", RowErrAnnx7c, ColErrAnnx7c)
            ElseIf sender Is LinkAnnx8 Then
                Grid.LoadDatagrid(SqlDataFunctions.LoadData(OpenFileDialog1.FileName, "SELECT * FROM [Annexure_8$]", "Annexure_8"), "Annexure_8", RowErrAnnx8, ColErrAnnx8)
            Else
                ' The Else branch serves Linkbranchdetail, the only handled link not tested above.
                ' A link added to the Handles list without its own branch would also land here and
                ' open Branch_Detail.
                Grid.LoadDatagrid(SqlDataFunctions.LoadData(OpenFileDialog1.FileName, "SELECT * FROM [Branch_Detail$]", "Branch_Detail"), "Branch_Detail", RowErrBranchDetail, ColErrBranchDetail)
            End If
        Catch ex As Exception
            ' LoadData and grid errors reach this message, and the new grid window may already be
            ' open by then, since Show runs before LoadDatagrid.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class

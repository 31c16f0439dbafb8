' Checks the sheets of one return workbook, the main form and annexures 1 to 4, when the matching
' link is clicked. Each handler runs the same steps in the same order. It checks the chosen file
' name, makes the output folders next to the workbook, and asks ChkValidExcelFile to accept the
' sheet. It then loads that sheet into the shared dt table and builds four parallel ArrayLists
' describing the sheet's fields. Finally it hands them to a checker and shows the result through
' lblerr, a status link and a picture box. The fields fso1, dt, SQL and OpenFileDialog1 are shared
' by all five handlers, so a dialog selection must already exist before any link is clicked.
Imports System.IO
Imports System.Collections.ArrayList


Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

#Region "User defined variables"
#End Region

    ''' <summary>
    ''' Validates the Main_Form sheet. Its result is shown through lblerr, Linkmain and PB21, and
    ''' only this handler uses ChkMainForm rather than CheckValues.
    ''' </summary>
    Private Sub LinkMainForm_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkMainForm.LinkClicked
        Try
            ' These four lists are filled in step, so the nth entry of each belongs to the same
            ' field. Adding or removing a field means changing all four at the same position.
            Dim lst_ColName, lst_Characters, lst_ErrorDescription, lst_ColName_Text As ArrayList
            ' fso1 is a shared field that is replaced on every click, so nothing carries over from
            ' an earlier FileSystemObject.
            fso1 = New Scripting.FileSystemObjectClass
            ' Only the file name part is compared, and UCase makes the test case-insensitive. For
            ' example, "returnform52a.xlsx" in any folder passes, while "ReturnForm52A.xls" is
            ' rejected before any folder is made.
            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            ' All three folders are made beside the workbook before the sheet is validated, so
            ' they exist even when the sheet is then rejected. FolderExists is tested first
            ' because FileSystemObject.CreateFolder raises an error on a folder that already
            ' exists.
            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If
            ' The sheet name and a count are passed to ChkValidExcelFile. A False result stops
            ' here with a red message, before dt is touched.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Main_Form", 2) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' The previous table in the shared dt is emptied and disposed before being replaced.
            ' This relies on dt already holding a table; if dt were Nothing, this line would throw
            ' and land in the Catch.
            dt.Clear()
            dt.Dispose()

            ' The "[Main_Form$]" form addresses the whole worksheet named Main_Form in an Excel
            ' query. SQL is a shared field, overwritten by each handler.
            SQL = "SELECT * FROM [Main_Form$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Main_Form")

            lst_ColName_Text = New ArrayList
            lst_ColName = New ArrayList
            lst_Characters = New ArrayList
            lst_ErrorDescription = New ArrayList

            ' These are kind tags for each field. The two "Date" entries share a tag and are told
            ' apart only by their description and column name.
            lst_ColName_Text.Add("TIN")
            lst_ColName_Text.Add("AYear")
            lst_ColName_Text.Add("Date")
            lst_ColName_Text.Add("Date")

            ' Lengths are stored as strings, one per field. For example, "11" goes with the TIN
            ' field and "10" with each date.
            lst_Characters.Add("11")
            lst_Characters.Add("9")
            lst_Characters.Add("10")
            lst_Characters.Add("10")

            ' These labels pair by position with the column names below. For example, entry 3,
            ' "Taxperiod begin from ", goes with TaxperiodStarton.
            lst_ErrorDescription.Add("Dealer TIN")
            lst_ErrorDescription.Add("Assessment Year")
            lst_ErrorDescription.Add("Taxperiod begin from ")
            lst_ErrorDescription.Add("Taxpriod ending on ")

            lst_ColName.Add("tin")
            lst_ColName.Add("assessment_year")
            lst_ColName.Add("TaxperiodStarton")
            lst_ColName.Add("TaxperiodEndon")

            ' The workbook's folder is passed so results can be placed beside it. False is treated
            ' as errors found, and anything else as success.
            If ChkMainForm(dt, lst_ColName_Text, lst_Characters, lst_ErrorDescription, lst_ColName, "Main_Form", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "Form52AErrors"

                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' On failure the link stays enabled and is relabelled "Remove Errors", so the user
                ' can click it again after correcting the sheet.
                Linkmain.Enabled = True
                Linkmain.Text = "Remove Errors"
                PB21.Visible = True
                PB21.Image = PB21.ErrorImage
            Else
                lblerr.Text = "XML Files created at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' On success the link is disabled and turned green, so the same sheet cannot be
                ' run again from it. PB21 shows whatever NormalImage returns.
                Linkmain.Enabled = False
                Linkmain.Text = "Success"
                Linkmain.ForeColor = Color.Green
                PB21.Visible = True
                PB21.Image = NormalImage(PB21)

            End If

        Catch ex As Exception
            ' Any exception is caught here, from the dialog path, the load, the checker or a
            ' disposed table, and ex is discarded. Labels keep whatever state they reached before
            ' the failure.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Revenue Authority", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the Annexure_1 sheet with CheckValues and reports through LinkAnnx1 and PB2.
    ''' Unlike annexures 2 to 4, it has no empty-sheet check, so an empty sheet goes straight to
    ''' CheckValues.
    ''' </summary>
    Private Sub lnkAnnexure1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure1.LinkClicked
        Try
            Dim lst_ColName, lst_Characters, lst_ErrorDescription, lst_ColName_Text As ArrayList
            fso1 = New Scripting.FileSystemObjectClass

            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If
            ' The value 7 is passed here, in place of the 2 passed for Main_Form.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_1", 7) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If


            '=================================================================================================================================================
            '=================================================================ANNEXURE1=======================================================================

            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Annexure_1$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_1")

            lst_ColName_Text = New ArrayList
            lst_ColName = New ArrayList
            lst_Characters = New ArrayList
            lst_ErrorDescription = New ArrayList
            ' Seven fields are described here. TIN and AYear come first, as on the main form,
            ' followed by two "Char" fields and three "Number" fields, each with a length of "18".
            lst_ColName_Text.Add("TIN")
            lst_ColName_Text.Add("AYear")
            lst_ColName_Text.Add("Char")
            lst_ColName_Text.Add("Char")
            lst_ColName_Text.Add("Number")
            lst_ColName_Text.Add("Number")
            lst_ColName_Text.Add("Number")

            lst_Characters.Add("11")
            lst_Characters.Add("9")
            lst_Characters.Add("6")
            lst_Characters.Add("250")
            lst_Characters.Add("18")
            lst_Characters.Add("18")
            lst_Characters.Add("18")

            lst_ErrorDescription.Add("Dealer TIN")
            lst_ErrorDescription.Add("Assessment Year")
            lst_ErrorDescription.Add("Code")
            ' The fourth field has an empty description, and an empty column name is added for it
            ' below. These entries are kept so that the four lists stay aligned by position.
            lst_ErrorDescription.Add("")
            lst_ErrorDescription.Add("Vat goods Amount")
            lst_ErrorDescription.Add("Non Vat goods Amount")
            lst_ErrorDescription.Add("Exempt  goods Amount")

            lst_ColName.Add("tin")
            lst_ColName.Add("assessment_year")
            lst_ColName.Add("Code")
            lst_ColName.Add("")
            lst_ColName.Add("VatgoodsAmount")
            lst_ColName.Add("NonVatgoodsAmount")
            lst_ColName.Add("ExemptgoodsAmount")

            ' The sheet name passed here must match the one used in the SELECT above, because both
            ' point at Annexure_1.
            If CheckValues(dt, lst_ColName_Text, lst_Characters, lst_ErrorDescription, lst_ColName, "Annexure_1", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) = False Then
                lblerr.Text = "Error Found.Please refer to error file at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "Form52AErrors"
                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                ' LinkAnnx1 and PB2 are the status controls for this sheet, not the lnkAnnexure1
                ' link that raised the event.
                LinkAnnx1.Enabled = True
                LinkAnnx1.Text = "Remove Errors"
                PB2.Visible = True
                PB2.Image = PB2.ErrorImage

            Else
                ' The success message names the XML folder made at the start of the handler.
                lblerr.Text = "XML Files created at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                LinkAnnx1.Enabled = False
                LinkAnnx1.Text = "Success"
                LinkAnnx1.ForeColor = Color.Green
                PB2.Visible = True
                PB2.Image = NormalImage(PB2)

            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Revenue Authority", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_2. Its seven field descriptions are identical to those for Annexure_1,
    ''' but it reads its own sheet, reports through LinkAnnx2 and PB4, and stops early on an empty
    ''' sheet.
    ''' </summary>
    Private Sub lnkAnnexure2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure2.LinkClicked
        Try
            Dim lst_ColName, lst_Characters, lst_ErrorDescription, lst_ColName_Text As ArrayList
            fso1 = New Scripting.FileSystemObjectClass

            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If
            ' The count passed is 7, the same as for Annexure_1.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_2", 7) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            ' The shared table is replaced again, so after this click dt holds only Annexure_2
            ' rows.
            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Annexure_2$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_2")

            lst_ColName_Text = New ArrayList
            lst_ColName = New ArrayList
            lst_Characters = New ArrayList
            lst_ErrorDescription = New ArrayList
            lst_ColName_Text.Add("TIN")
            lst_ColName_Text.Add("AYear")
            lst_ColName_Text.Add("Char")
            lst_ColName_Text.Add("Char")
            lst_ColName_Text.Add("Number")
            lst_ColName_Text.Add("Number")
            lst_ColName_Text.Add("Number")

            lst_Characters.Add("11")
            lst_Characters.Add("9")
            lst_Characters.Add("6")
            lst_Characters.Add("250")
            lst_Characters.Add("18")
            lst_Characters.Add("18")
            lst_Characters.Add("18")

            lst_ErrorDescription.Add("Dealer TIN")
            lst_ErrorDescription.Add("Assessment Year")
            lst_ErrorDescription.Add("Code")
            lst_ErrorDescription.Add("")
            lst_ErrorDescription.Add("Vat goods Amount")
            lst_ErrorDescription.Add("Non Vat goods Amount")
            lst_ErrorDescription.Add("Exempt  goods Amount")

            lst_ColName.Add("tin")
            lst_ColName.Add("assessment_year")
            lst_ColName.Add("Code")
            lst_ColName.Add("")
            lst_ColName.Add("VatgoodsAmount")
            lst_ColName.Add("NonVatgoodsAmount")
            lst_ColName.Add("ExemptgoodsAmount")

            ' The empty check runs after loading and after the lists are built. On zero rows, only
            ' LinkAnnx2's text changes, while lblerr, PB4 and the link's Enabled state keep their
            ' earlier values.
            If dt.Rows.Count = 0 Then

                LinkAnnx2.Text = "No Data Found.."
                Exit Sub
            End If

            '=================================================================================================================================================
            '=================================================================ANNEXURE 2=======================================================================

            If CheckValues(dt, lst_ColName_Text, lst_Characters, lst_ErrorDescription, lst_ColName, "Annexure_2", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) = False Then
                ' The error path leaves LinkAnnx2 enabled with "Remove Errors" and shows PB4's
                ' ErrorImage.
                lblerr.Text = "Error Found.Please refer to error file at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "Form52AErrors"

                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx2.Enabled = True
                LinkAnnx2.Text = "Remove Errors"
                PB4.Visible = True
                PB4.Image = PB4.ErrorImage

            Else
                lblerr.Text = "XML Files created at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Success disables LinkAnnx2 and turns it green, matching the other handlers.
                LinkAnnx2.Enabled = False
                LinkAnnx2.Text = "Success"
                LinkAnnx2.ForeColor = Color.Green
                PB4.Visible = True
                PB4.Image = NormalImage(PB4)

            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Revenue Authority", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_3, with five fields, and reports through LinkAnnx3 and PB5. It also stops
    ''' early on an empty sheet.
    ''' </summary>
    Private Sub lnkAnnexure3_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure3.LinkClicked
        Try
            Dim lst_ColName, lst_Characters, lst_ErrorDescription, lst_ColName_Text As ArrayList
            fso1 = New Scripting.FileSystemObjectClass

            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If
            ' The value 5 is passed for this sheet.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_3", 5) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Annexure_3$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_3")

            lst_ColName_Text = New ArrayList
            lst_ColName = New ArrayList
            lst_Characters = New ArrayList
            lst_ErrorDescription = New ArrayList
            ' There is one "Char" field of length "200" and two "Number" fields of length "18"
            ' after TIN and AYear.
            lst_ColName_Text.Add("TIN")
            lst_ColName_Text.Add("AYear")
            lst_ColName_Text.Add("Char")
            lst_ColName_Text.Add("Number")
            lst_ColName_Text.Add("Number")

            lst_Characters.Add("11")
            lst_Characters.Add("9")
            lst_Characters.Add("200")
            lst_Characters.Add("18")
            lst_Characters.Add("18")

            lst_ErrorDescription.Add("Dealer TIN")
            lst_ErrorDescription.Add("Assessment Year")
            lst_ErrorDescription.Add("Commodity Name")
            lst_ErrorDescription.Add("Opening Stock")
            lst_ErrorDescription.Add("Closing Stock")

            ' The column names here use a different naming, DealerTin and AssYear, from the tin
            ' and assessment_year used for the earlier sheets. They must match whatever
            ' CheckValues expects for Annexure_3.
            lst_ColName.Add("DealerTin")
            lst_ColName.Add("AssYear")
            lst_ColName.Add("CommName")
            lst_ColName.Add("OpenStock")
            lst_ColName.Add("ClosingStock")

            ' On zero rows only LinkAnnx3's text changes, and CheckValues is never called.
            If dt.Rows.Count = 0 Then

                LinkAnnx3.Text = "No Data Found.."
                Exit Sub
            End If
            '=================================================================================================================================================
            '=================================================================ANNEXURE 3=======================================================================

            If CheckValues(dt, lst_ColName_Text, lst_Characters, lst_ErrorDescription, lst_ColName, "Annexure_3", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) = False Then
                ' On error, LinkAnnx3 stays clickable for a retry, and PB5 shows its ErrorImage.
                lblerr.Text = "Error Found.Please refer to error file at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "Form52AErrors"

                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx3.Enabled = True
                LinkAnnx3.Text = "Remove Errors"
                PB5.Visible = True
                PB5.Image = PB5.ErrorImage

            Else
                lblerr.Text = "XML Files created at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Success disables LinkAnnx3.
                LinkAnnx3.Enabled = False
                LinkAnnx3.Text = "Success"
                LinkAnnx3.ForeColor = Color.Green
                PB5.Visible = True
                PB5.Image = NormalImage(PB5)

            End If

        Catch ex As Exception
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Revenue Authority", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Validates Annexure_4, with six fields, and reports through LinkAnnx4 and PB6. It follows the
    ''' same order as the Annexure_3 handler.
    ''' </summary>
    Private Sub lnkAnnexure4_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnexure4.LinkClicked
        Try
            Dim lst_ColName, lst_Characters, lst_ErrorDescription, lst_ColName_Text As ArrayList
            fso1 = New Scripting.FileSystemObjectClass

            If UCase(Path.GetFileName(OpenFileDialog1.FileName)) <> "RETURNFORM52A.XLSX" Then
                MsgBox("Sorry, Incorrect file selected", MsgBoxStyle.Critical, "File not correct")
                Exit Sub
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "Form52AErrors")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "XML")
            End If

            If Not fso1.FolderExists(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP") Then
                fso1.CreateFolder(Path.GetDirectoryName(OpenFileDialog1.FileName) & "\" & "ZIP")
            End If
            ' The value 6 is passed for this sheet.
            If ChkValidExcelFile(OpenFileDialog1.FileName, "Annexure_4", 6) = False Then
                lblerr.ForeColor = Color.Red
                lblerr.Text = "Invalid Excel File.Please download Latest Excel Files from www.taxportal.example"
                lblerr.Visible = True
                Exit Sub
            End If

            dt.Clear()
            dt.Dispose()

            SQL = "SELECT * FROM [Annexure_4$]"
            dt = SqlDataFunctions.LoadData(OpenFileDialog1.FileName, SQL, "Annexure_4")
            lst_ColName_Text = New ArrayList
            lst_ColName = New ArrayList
            lst_Characters = New ArrayList
            lst_ErrorDescription = New ArrayList
            lst_ColName_Text.Add("TIN")
            lst_ColName_Text.Add("AYear")
            lst_ColName_Text.Add("Char")
            lst_ColName_Text.Add("Number")
            lst_ColName_Text.Add("Number")
            lst_ColName_Text.Add("Number")


            ' The three "Number" fields each have a length of "18". Tax Rate shares that limit
            ' with the two amounts.
            lst_Characters.Add("11")
            lst_Characters.Add("9")
            lst_Characters.Add("200")
            lst_Characters.Add("18")
            lst_Characters.Add("18")
            lst_Characters.Add("18")


            lst_ErrorDescription.Add("Dealer TIN")
            lst_ErrorDescription.Add("Assessment Year")
            lst_ErrorDescription.Add("Commodity Name")
            lst_ErrorDescription.Add("Turnover on Purchase")
            lst_ErrorDescription.Add("Tax Rate")
            lst_ErrorDescription.Add("Purchase Tax Amount")

            ' These are the same first three column names as for Annexure_3, followed by three
            ' purchase columns.
            lst_ColName.Add("DealerTin")
            lst_ColName.Add("AssYear")
            lst_ColName.Add("CommName")
            lst_ColName.Add("PurchaseAmount")
            lst_ColName.Add("TaxRate")
            lst_ColName.Add("PurchaseTaxAmount")


            ' An empty sheet only relabels LinkAnnx4, leaving lblerr from any previous click on
            ' screen.
            If dt.Rows.Count = 0 Then

                LinkAnnx4.Text = "No Data Found.."
                Exit Sub
            End If
            '=================================================================================================================================================
            '=================================================================ANNEXURE   4=======================================================================
            If CheckValues(dt, lst_ColName_Text, lst_Characters, lst_ErrorDescription, lst_ColName, "Annexure_4", Path.GetDirectoryName(OpenFileDialog1.FileName).ToString()) = False Then
                ' The error path leaves LinkAnnx4 enabled and shows PB6's ErrorImage.
                lblerr.Text = "Error Found.Please refer to error file at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "Form52AErrors"

                lblerr.ForeColor = Color.Red
                lblerr.Visible = True
                LinkAnnx4.Enabled = True
                LinkAnnx4.Text = "Remove Errors"
                PB6.Visible = True
                PB6.Image = PB6.ErrorImage

            Else
                lblerr.Text = "XML Files created at " & Path.GetDirectoryName(OpenFileDialog1.FileName).ToString() & "\" & "XML"
                lblerr.ForeColor = Color.Green
                lblerr.Visible = True
                ' Success disables LinkAnnx4 and turns it green.
                LinkAnnx4.Enabled = False
                LinkAnnx4.Text = "Success"
                LinkAnnx4.ForeColor = Color.Green
                PB6.Visible = True
                PB6.Image = NormalImage(PB6)

            End If

        Catch ex As Exception
            ' As in the other handlers, every exception ends here with the same generic message,
            ' and the exception detail is not shown.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Revenue Authority", MsgBoxStyle.Critical)

        End Try
    End Sub

End Class

' Lets the user pick the VAT return workbook through a file dialog, then shows the chosen path in
' TextBox1 and stores its folder in the shared Validate.DIRName field. Certificate detail labels
' and a shared print table are also declared here.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    Private WithEvents Label41 As System.Windows.Forms.Label
    Private WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Private WithEvents Label47 As System.Windows.Forms.Label
    Private WithEvents lbl_validfrom As System.Windows.Forms.Label
    Private WithEvents Label43 As System.Windows.Forms.Label
    Private WithEvents lbl_thumbprint As System.Windows.Forms.Label
    Private WithEvents Label38 As System.Windows.Forms.Label
    Private WithEvents Label40 As System.Windows.Forms.Label
    Private WithEvents Label45 As System.Windows.Forms.Label
    Private WithEvents Label46 As System.Windows.Forms.Label
    Private WithEvents lbl_validto As System.Windows.Forms.Label
    Private WithEvents lbl_issuer As System.Windows.Forms.Label
    Private WithEvents lbl_friendlyName As System.Windows.Forms.Label

    ''' <summary>
    ''' Being Shared, this one DataTable is held by every MenuPage instance, not one per form.
    ''' </summary>
    Private Shared printtable As New DataTable()

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        OpenFileDialog1.InitialDirectory = Application.StartupPath
        ' The first filter matches only a file named RETURNFORM52A.XLSX, while "All files" lets
        ' the user choose a workbook under any name.
        OpenFileDialog1.Filter = "VAT Excel Files|RETURNFORM52A.XLSX|All files|*.*"

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            ' TextBox1 and DIRName change only on OK, so cancelling keeps the previously shown
            ' path and its folder.
            TextBox1.Text = OpenFileDialog1.FileName
            ' GetDirectoryName drops the file name, so C:\Data\RETURNFORM52A.XLSX stores C:\Data.
            Global.ReturnForm52A.Validate.DIRName = Path.GetDirectoryName(OpenFileDialog1.FileName)
        End If
    End Sub

End Class

#Region "Imports"

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System
Imports System.IO.StringWriter
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.HttpWebRequest
Imports System.Net.HttpWebResponse
Imports System.Object
Imports System.Drawing
Imports System.Drawing.SystemIcons
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PaperSize
Imports System.Drawing.Printing.PrintDocument
Imports System.Drawing.Printing.PaperKind
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Text.TextRenderingHint
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Windows.Forms.DialogResult
Imports System.Windows.Forms.MessageBox
Imports System.Windows.Forms.MouseButtons
Imports System.Windows.Forms.Cursors
Imports VB = Microsoft.VisualBasic

#End Region

Partial Public Class frmBill
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
    
End Class

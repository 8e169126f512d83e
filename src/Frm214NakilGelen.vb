' Holds the Windows Forms controls and the per-instance state of a designer-generated form class,
' along with iTextSharp objects for building a PDF. The controls are declared with WithEvents, so
' event handlers can attach to them through Handles clauses. The plain fields keep text and count
' values in one place, so any method of the class can read or set them.
Imports iTextSharp.text.pdf
Imports iTextSharp.text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm214NakilGelen

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method declared with a Handles clause receive this control's events, and
    ''' reassigning the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboGrup As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BtnKapat As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PdfAc As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LBLsayfaSayisi As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LBLuyari As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents BtnYazdir As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LBLresimYolu As System.Windows.Forms.Label
    Friend WithEvents RTB01 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents LBLderssayisi As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' These DataGridViewTextBoxColumn fields give typed access to individual grid columns.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BtnSoruYazdir As System.Windows.Forms.Button

    ''' <summary>
    ''' Inside a class, Dim declares Private fields, and these strings start as Nothing until they
    ''' are assigned.
    ''' </summary>
    Dim SınıfAdı As String
    Dim YerNo As String
    Dim ÖgrNo As String
    Dim ÖgrAd As String
    Dim ÖgrCins As String
    Dim ÖgrFoto As String
    Dim SnfDers As String
    Dim SnfSKod As String
    Dim SnfSTarih As String
    Dim SnfSGün As String
    Dim SnfSSaat As String
    Dim PDFyolu As String
    Dim SoruGrup As String
    Dim SalonTürü As String
    Dim BinaAdı As String
    Dim KatAdı As String
    Dim BinaKat As String
    ''' <summary>
    ''' Public fields like this one can be read and set from outside the form, unlike the Dim fields
    ''' around it.
    ''' </summary>
    Public RowindexÖGR As Integer
    Dim RowindexDRS As Integer
    Dim RowindexATN As Integer
    Dim SoruYolu As String
    Public TRMsinif As String
    Public TRMadsoyad As String
    Public TRMokulno As String
    Public TRMcins As String
    ''' <summary>
    ''' These counters start at 0.
    ''' </summary>
    Dim TopÖgrSayısı As Integer
    Dim Kapasite As Integer
    Dim ÖgrDrsSay As Integer
    Dim ÖgrDgtmSay As Integer
    Dim ÖgrsoruSay As Integer


    ''' <summary>
    ''' With iTextSharp, the PdfWriter is tied to the Document through PdfWriter.GetInstance before
    ''' Document.Open, and the Document must be closed to finish the output.
    ''' </summary>
    Private pdfDoc As Document
    Private pdfyazar As PdfWriter

    Private arial As BaseFont
    ''' <summary>
    ''' In VB a single As clause types every name in the list, so all five are Font.
    ''' </summary>
    Private font0, font1, font2, font3, font4 As Font

End Class

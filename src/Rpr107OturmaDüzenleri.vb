' Holds the designer-side half of a Windows Forms class that builds seating reports, declaring its
' grid, group box, label, CircleBar and check box controls next to a large set of private state
' shared by the rest of the partial class. That state includes ADODB recordsets, an iTextSharp
' document with its writer and fonts, and layout coordinates, counts and text values. The
' constructor sets up the controls, and Dispose releases the component container before the base
' form.
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports ExcelDataReader
Imports iTextSharp.text
Imports iTextSharp.text.pdf
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rpr107OturmaDüzenleri

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other methods of this class handle these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents GridÖgrenciSayısı As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents LBLbar0 As Label
    Friend WithEvents CircleBar0 As CircleBar
    Friend WithEvents CBoxBEP As CheckBox

    ''' <summary>
    ''' These are instance fields, so their values persist across method calls on the same form
    ''' instance and are shared by every method of the partial class.
    ''' </summary>
    Private GrvÖgr As String
    Private StnGen As Double
    Private i As Integer
    Private j As Integer
    Private PaketSayısı As Integer
    Private MükDagıtım As Boolean
    Private Fsize As Single
    Private RwH As Integer
    Private RS01 As ADODB.Recordset
    Private RS02 As ADODB.Recordset
    Private RS03 As ADODB.Recordset
    Private RowindexTrh As Integer
    Private RowindexSLN As Integer
    Private PdfDosya As String
    Private dosyakayityolu As String
    ''' <summary>
    ''' The PDF document and its writer are kept as fields so that separate methods can open, write
    ''' and close the same output.
    ''' </summary>
    Private pdfDoc As Document
    Private pdfyazar As PdfWriter
    ''' <summary>
    ''' At class level in a class, Dim declares a Private field.
    ''' </summary>
    Dim arial As BaseFont
    Dim Font16 As iTextSharp.text.Font
    Dim Font14b As iTextSharp.text.Font
    Dim Font8b As iTextSharp.text.Font
    Dim Font7b As iTextSharp.text.Font
    Dim Font8 As iTextSharp.text.Font
    Dim Font7 As iTextSharp.text.Font
    Dim font5 As iTextSharp.text.Font
    Dim font9b As iTextSharp.text.Font
    Private Cvp As Boolean
    Private p1 As Paragraph
    Private Y1 As Single
    Private X1 As Single
    Private X2 As Single
    Private X3 As Single
    Private x4 As Single
    Private x5 As Single
    Private x6 As Single
    Private SıraNo As Integer
    Private TopÖgrSayısı As Integer
    Private TopKapasite As Integer
    Private OtrSay As Integer
    Private Kapasite As Integer
    Private YatayAra As Integer
    Private DikeyAra As Integer
    Private Genişlik As Integer
    Private Yükseklik As Integer
    Private SıradakiÖgr As Integer
    Private GrupSayısı As Integer
    Private Bölen As Integer
    Private SıraSayısı1 As Integer
    Private SıraSayısı2 As Integer
    Private SıraSayısı3 As Integer
    Private SıraSayısı4 As Integer
    Private SıraSayısı5 As Integer
    Private SıraSayısı6 As Integer
    Private SıraDurumu As String
    Private Kürsü As String
    Private DersGrup As String
    Private ÖgrenciFotoYolu As String
    ''' <summary>
    ''' In VB.NET the trailing As String applies to every name in the list, so all six are strings.
    ''' </summary>
    Private Metin1, Metin2, Metin3, Metin4, Metin5, Metin6 As String
    Private KrX As Single
    Private KrY As Single
    Private KrW As Single
    Private KrH As Single
    Private PlanX As Single
    Private PlanY As Single
    Private PlanW As Single
    Private PlanH As Single
    Private SütunSayısı As Long
    Private SatırSayısı As Long
    Private SütGen As Long
    Private SatYük As Long
    Private EtiketSayısı As Integer
    Private YazıBoyutu As Long
    Private YazıTipi As String
    Private Fbold As Boolean
    Private Fitalik As Boolean
    Private Ögrsayısı As Integer
    Private SlnSayi As Integer
    Private DrsSayi As Integer

    ''' <summary>
    ''' InitializeComponent must run first so the control fields are assigned before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that MyBase.Dispose runs even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

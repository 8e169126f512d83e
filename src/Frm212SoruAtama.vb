' Declares the controls of this designer-generated partial form, each bound with WithEvents,
' together with its form-level fields for courses, classes, students, question paths, seating and
' PDF layout; the OleDb import brings System.Data.OleDb types into scope for the class.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm212SoruAtama
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, any handler declared with Handles on one of these fields is attached when
    ''' the field is assigned, and reassigning the field moves it from the old control to the new
    ''' one.
    ''' </summary>
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells of a DataGridViewCheckBoxColumn hold Boolean values, or CheckState values when
    ''' ThreeState is set, so code reading them must convert accordingly.
    ''' </summary>
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' WinForms keeps at most one of these two radio buttons checked only when they share the same
    ''' parent container.
    ''' </summary>
    Friend WithEvents RBtnCevapSemasi25 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnCevapSemasi20 As System.Windows.Forms.RadioButton
    Friend WithEvents CBoxSayfaNo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped to Minimum through Maximum, so storing it in the
    ''' Double ÜstBosluk needs a conversion.
    ''' </summary>
    Friend WithEvents NUDüstbosluk As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBoxCevapSemasi As System.Windows.Forms.CheckBox
    Friend WithEvents CBoxOptikForm As System.Windows.Forms.CheckBox
    Friend WithEvents BtnGösterYeni As System.Windows.Forms.Button
    Friend WithEvents LBLsayfaSayisiYeni As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its prefix this is a TextBox, so its Text can be edited unless ReadOnly is set.
    ''' </summary>
    Friend WithEvents LBLsoruYoluYeni As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Assigning Bar1.Value outside Minimum through Maximum throws ArgumentOutOfRangeException, so
    ''' counts must be bounded before updating it.
    ''' </summary>
    Friend WithEvents Bar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnAyrıSoru As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col14 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col16 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col15 As System.Windows.Forms.DataGridViewCheckBoxColumn

    ''' <summary>
    ''' Dim at class level declares Private fields; each of these Strings starts as Nothing until
    ''' assigned.
    ''' </summary>
    Dim DersAdı, SınıfAdı, DrsSınıf, DrsAd As String 'ders-sınıf bilgileri
    Dim SoruYolu1, SoruYolu2, SoruYolu3, SoruYolu4, ÖgrAd, ÖgrNo, ÖgrSınıf, ÖgrYbDil As String
    'Sınav sorusu bilgileri yolu ve indexi,öğrenci Adı - Nosu
    Dim Grp As String
    ''' <summary>
    ''' These Integer fields start at 0, so any division by them needs a nonzero check first.
    ''' </summary>
    Dim RowindexDrs, RowsindexSnf, GrupSayısı, YabUzunluk, ÖgrSay As Integer
    Dim DrsÖgrt, sSalonAdi As String
    Dim sYerNo, sKapasite As Integer
    Dim PdfYolu As String
    Dim Kapasite, SayfaSay As Integer
    ''' <summary>
    ''' ÜstBosluk starts at 0.0. MergePdfFiles sets it from NUDüstbosluk (the top gap in centimetres)
    ''' before it uses it.
    ''' </summary>
    Dim ÜstBosluk As Double
    ''' <summary>
    ''' Both Boolean fields start as False until code sets them.
    ''' </summary>
    Dim Ayrısoruögrenci, AyrıSoru As Boolean
End Class

' Declares the state of a Windows Forms form: WithEvents fields for its grid columns, buttons,
' check box, label, image list, tooltip and a CircleBar, followed by many private String, Integer
' and Boolean fields. Nothing in this class assigns the controls or the fields. The fields keep
' their values between event handlers for as long as the form instance lives. Each open instance
' of the form holds its own copy of every field, so two open forms do not share counters or flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm211SalonDagitim

    ''' <summary>
    ''' Components such as ToolTip1 and ImageList1 are not child controls, so closing the form does
    ''' not dispose them through the Controls collection. They are disposed with the form only if
    ''' they are added to this container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of the class attach to these controls' events through Handles
    ''' clauses. Assigning a new object to such a field detaches those handlers from the old object
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CBtümüTarih As System.Windows.Forms.CheckBox
    Friend WithEvents LBLbar As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells of a DataGridViewCheckBoxColumn hold Boolean values, or a CheckState when three-state
    ''' mode is enabled, unlike the text columns around it. DataGridViewCheckBoxColumn1 and Column11
    ''' are the same kind, so code reading these cells must not treat the value as a String.
    ''' </summary>
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnOtoDagıt As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btniptal As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnDagitilmayanlar As System.Windows.Forms.Button
    Friend WithEvents BtnSabitDagitim As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CircleBar0 As CircleBar

    ''' <summary>
    ''' String fields start as Nothing. In Visual Basic, Nothing compares equal to "" with = and
    ''' concatenates as an empty string with &amp;, but calling a member such as .Length or .Trim on
    ''' it throws NullReferenceException.
    ''' </summary>
    Private Seviye1 As String
    Private Seviye2 As String
    Private SeviyeDers As String
    Private DgtDersAdı As String
    Private SalonAdı As String
    Private BinaKat As String
    Private SalonTürü As String
    Private DagıtımDurumu As String
    Private KayıtDurumu As String
    Private GösSınavKodu As String
    Private OrtDgtKodu As String
    Private OrtDgtTarih As String
    Private OrtDgtmAçıklama As String
    ''' <summary>
    ''' Integer fields are 32-bit and start at 0. With Visual Basic's default overflow checking,
    ''' arithmetic that passes Integer.MaxValue (2,147,483,647) raises OverflowException instead of
    ''' wrapping.
    ''' </summary>
    Private ÖgrSay As Integer
    Private Mvc As Integer
    Private MAX As Integer
    Private DGT As Integer
    Private Deneme As Integer
    Private GDgt As Integer
    Private RSTsalon As Integer
    Private RSTögr As Integer
    Private YerNo As Integer
    Private TopÖgrSayısı As Integer
    Private DgtÖgrSayısı As Integer
    Private DgtKızÖgrSayısı As Integer
    Private DgtErkekÖgrSayısı As Integer
    Private KlnÖgrSayısı As Integer
    Private DersÖgrSayısı As Integer
    Private DersKızÖgrSayısı As Integer
    Private DersErkekÖgrSayısı As Integer
    Private DersDgtSayısı As Integer
    Private DersDgtKızSayısı As Integer
    Private DersDgtErkekSayısı As Integer
    Private DersKlnSayısı As Integer
    Private TopKapasite As Integer
    Private SeçKapasite As Integer
    Private SalonSayısı As Integer
    Private SDersSayısı As Integer
    Private SÖgrSayısı As Integer
    Private EnByk As Integer
    Private DrsSay As Integer
    Private DersMaxÖgrSayısı As Integer
    Private Dagıtılan As Integer
    Private DagıtılacakÖS As Integer
    ''' <summary>
    ''' Boolean fields start as False, so every flag here reads as unset until code assigns it. They
    ''' then keep their last value until code assigns them again.
    ''' </summary>
    Private Sıralama As Boolean
    Private DgtKontrol As Boolean
    Private KytKontrol As Boolean
    Private DgtBitti As Boolean
    Private OrtDgtmYapılamadı As Boolean
    Private DagitimKriterleri As String
    Private Durdur As Boolean
    Private Dagıtımİptal As Boolean
    ''' <summary>
    ''' Colindex is an Integer like the row indices below, and likewise starts at 0, which is the
    ''' first column's index.
    ''' </summary>
    Private Colindex As Integer
    Private ÖgrenciSınıf As String
    Private ÖgrenciNo As String
    Private ÖgrenciAdı As String
    Private ÖgrenciSoyadı As String
    Private ÖgrenciAdSoyad As String
    Private ÖgrenciDersi As String
    Private ÖgrenciSalonu As String
    Private ÖgrenciYerNo As String
    Private ÖgrenciBinaKat As String
    Private ÖgrenciCinsiyet As String
    Private ÖgrenciYabancıDil As String
    Private Cinsiyet As String
    Private AynıSalonsınıf As String
    Private AynıSalonno As String
    Private AynıSalonadsoyad As String
    Private AynıSalonsalon As String
    Private AynıSalonyer As String
    Private ÖgrenciAynıSalon As String
    Private ToplamSınıf As Integer
    Private ToplamÖgrenci As Integer
    Private N As Integer
    Private S As Integer
    Private Dtm As Integer
    Private m As Integer
    Private Tur As Integer
    Private Baş As Integer
    Private Adım As Integer
    Private SlnSıra As Integer
    Private YerSıra As Integer
    Private DrsSıra As Integer
    Private ErkSay As Integer
    Private KızSay As Integer
    Private TopEKSay As Integer
    Private DersSilmeBool As Boolean
    Private YanÖgrCins As String
    Private Yerleşti As Boolean
    ''' <summary>
    ''' These row indices default to 0, which is a valid DataGridView row index whenever a grid has
    ''' rows. An unassigned value therefore points at the first row rather than meaning no row.
    ''' </summary>
    Private RowindexTrh As Integer
    Private RowindexDrs As Integer
    Private RowindexSln As Integer

End Class

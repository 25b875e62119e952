' Declares the controls and state fields of a DevExpress XtraForm used to edit settings. The
' controls are tab controls with pages, group boxes and panels holding text, combo, button and
' check editors, proxy host, port and credential fields, a radio group, rich text boxes, and open
' and save file dialogs. Each control field is Friend WithEvents, so other parts of this partial
' class can attach handlers through Handles clauses, and code in the same assembly can read the
' editors directly. Alongside the controls it keeps a component container, four integer fields, a
' BindingContext and a public date, none of them given a value here.
Imports DevExpress.XtraEditors

Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Declaring a control as a field does not place it on the form. Which tab control holds which
    ''' page, group or panel comes from the code that creates the controls and adds them to each
    ''' other's Controls collections.
    ''' </summary>
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' ProxyPortTextEdit.Text is a String, so a port number must be parsed from it, and the text
    ''' may be empty.
    ''' </summary>
    Friend WithEvents ProxyPasswordTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ProxyUsernameTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ProxyPortTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ProxyNameTextEdit As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new CheckEdit to it moves any Handles-bound
    ''' handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents UseProxyCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' ButtonEdit combines a text box with side buttons and raises ButtonClick when a button is
    ''' pressed, separately from its text change events.
    ''' </summary>
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    ''' <summary>
    ''' SaveFileDialog and OpenFileDialog are components, not controls. They appear only when
    ''' ShowDialog is called, and FileName holds a chosen path only when that call returns
    ''' DialogResult.OK.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' RadioGroup reports the chosen item through SelectedIndex, which is -1 while no item is
    ''' selected.
    ''' </summary>
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    ''' <summary>
    ''' This second tab control has four pages of its own, and it tracks its SelectedTabPage apart
    ''' from XtraTabControl1.
    ''' </summary>
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ButtonEdit3 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CheckEdit6 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' A ComboBoxEdit's value is read from Text or EditValue. Both a list pick and typed free text
    ''' end up there unless the editor's TextEditStyle restricts input.
    ''' </summary>
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ButtonEdit4 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CheckEdit7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ButtonEdit5 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CheckEdit8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ButtonEdit6 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CheckEdit9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' The Text property of a RichTextBox drops formatting while Rtf keeps it, so the property that
    ''' gets stored decides whether formatting survives.
    ''' </summary>
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit12 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit13 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPage9 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents XtraTabControl3 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage10 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CheckEdit14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ButtonEdit8 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CheckEdit15 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Disposing this container disposes each component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' OptPos1, OptPos2, OptPos3 and OptLine are Integers that hold 0 until they are assigned.
    ''' </summary>
    Private OptPos2 As Integer
    Private OptLine As Integer
    Private OptPos1 As Integer
    Private OptPos3 As Integer

    ''' <summary>
    ''' A BindingContext keeps one CurrencyManager per data source and member, so controls bound
    ''' through the same context share a current position on the same list. The field is Nothing
    ''' until assigned.
    ''' </summary>
    Private QCDataset_BindingContext As BindingContext

    ''' <summary>
    ''' Until it is assigned, this public Date holds Date.MinValue, so a comparison made before
    ''' assignment sees that value.
    ''' </summary>
    Public MinMaxDatum As Date
End Class
End Namespace

Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Editors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTekSiparis
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows Form Designer tarafından gerekli
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets code anywhere in the same assembly reach each control, and lets
    ''' methods declared with a Handles clause on the field receive its events; assigning another
    ''' control to the field moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A ComboBoxEdit accepts typed text as well as a pick from its list, so its EditValue can hold
    ''' a value that is not among its Items; txtUlke and txtIl behave the same way.
    ''' </summary>
    Friend WithEvents txtIlce As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUlke As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdr2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIl As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' A ButtonEdit shows buttons beside its text box that raise ButtonClick, separately from
    ''' typing in the text; txtSatKod and txtOzkod1 through txtOzkod3 share this behaviour.
    ''' </summary>
    Friend WithEvents txtDovKod As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSatKod As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtDovKur As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSipRefno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOzkod3 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtOzkod2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtOzkod1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblOzkod3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOzkod2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOzkod1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' A MemoEdit holds multi-line text, so its value can contain line breaks.
    ''' </summary>
    Friend WithEvents txtAciklama As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtgecerliliksure As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A DateEdit's EditValue can be Nothing when no date is chosen or the editor is cleared, so
    ''' code reading it as a date has to handle that case.
    ''' </summary>
    Friend WithEvents txtTerminTar As DevExpress.XtraEditors.DateEdit

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to this form. Until they are assigned,
    ''' Id is 0, TeklifNo and CarTip are Nothing, and Bekle and YanBekle are False. Code reading
    ''' them early gets these defaults, not an error.
    ''' </summary>
    Dim Id As Integer
End Class

' Declares, as one part of a partial class, the controls of a DevExpress XtraForm: labels, a group
' box, lookup, combo, date and check editors, toolbar buttons, a tab page holding a grid, and the
' grid's columns and in-place editors. Every member is a field with no logic, so the form's
' behaviour rests on how other code assigns and wires these controls.
Imports ObredexCommon.Obredex.Data.Eta
Imports ObredexCommon.Obredex.Editors
Imports ObredexOrderForms.Obredex.Editors
Imports ObredexForms.Obredex.Editors
Imports ObredexOrderForms.Obredex.UI
Imports ObredexCommon.Obredex.Convert
Imports System.Data.SqlClient
Imports ObredexCrmForms.Obredex.Editors
Imports ObredexStokForms.Obredex.Editors
Imports ObredexOrderForms.Obredex.Data.Eta

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTeklif
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Typed as IContainer, this can group components so that disposing the container disposes each
    ''' one it holds.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Being Friend WithEvents, any Handles clause naming one of these fields is attached when the
    ''' field is assigned and detached when it is reassigned.
    ''' </summary>
    Friend WithEvents LabelControl52 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents butonYazdir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A LookUpEdit shows a display value picked from a bound list while storing a separate key
    ''' value.
    ''' </summary>
    Friend WithEvents txtOdemeSekli As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' ComboBoxEdit also allows free text beside its listed items unless the text editing style is
    ''' restricted.
    ''' </summary>
    Friend WithEvents txtGarantiSure As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtGecerlilikSure As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnFarkliKaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeciliUrunKart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeciliSarfKartı As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeciliOpsKartı As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtrevizyontar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblrevizyontar As DevExpress.XtraEditors.LabelControl
    Friend WithEvents checkRevizyon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabAktivite As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControl4 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are editor templates that grid columns point to for in-place editing, so
    ''' one item can serve several columns.
    ''' </summary>
    Friend WithEvents secDurum As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents GridColumn36 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn37 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn38 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn39 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn40 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn41 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' As a RepositoryItemLookUpEdit, this lets grid cells show looked-up display text in place of
    ''' stored keys.
    ''' </summary>
    Friend WithEvents secKullanici As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit

End Class

' Declares the designer half of the main form: control and grid-column fields, the Dispose
' override and the form's non-visual state. Field initializers create a login form, one
' SqlConnection with no connection string, and five SqlConnections that share credentials from
' GlobalFunction but each point at a different database catalog. They also set two zero-valued
' decimal bounds and a serial-port object with a byte buffer and an index. These initializers run
' before the constructor body, so all of this exists before InitializeComponent creates the
' controls.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone; components is Nothing if the designer never created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these controls attach automatically once
    ''' InitializeComponent assigns each field.
    ''' </summary>
    Friend WithEvents TbxSumNetWt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnClearMasterList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents colMASTER_SHEET_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbxDriverName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CboBranch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BtnReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxVender As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CboLICENSE_PLATE As VallaRia.textboxSearchPFRF
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents BtnExpand As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents colVENDOR_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TbxCustomer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnOutCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnINCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbxMasterList As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnScrap As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnDefineDiff As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnEditTrans As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TbxTimer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents colCHECK As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ResCheck As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents colSL_CHECK As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit

    Dim FormLogin As New LoginForm

    ''' <summary>
    ''' This connection is built with no connection string, so one must be assigned before Open
    ''' succeeds.
    ''' </summary>
    Dim sqlconn As New SqlConnection

    ''' <summary>
    ''' Constructing a SqlConnection does not open it. The credentials are concatenated into the
    ''' string once, when the form is created, so later changes to them do not reach these five
    ''' connections.
    ''' </summary>
    Dim sqlconn_CSMW As New SqlConnection("packet size=4096;user id=" & GlobalFunction.CFUser & ";password=" & GlobalFunction.CFPasswd & ";data source=dbserver-w.example;persist security info=False;initial catalog=CSMetal_WELLGROW")
    Dim sqlconn_CSMB As New SqlConnection("packet size=4096;user id=" & GlobalFunction.CFUser & ";password=" & GlobalFunction.CFPasswd & ";data source=dbserver-b.example;persist security info=False;initial catalog=CSMetal_BLANKING")
    Dim sqlconn_CSMI As New SqlConnection("packet size=4096;user id=" & GlobalFunction.CFUser & ";password=" & GlobalFunction.CFPasswd & ";data source=dbserver-i.example;persist security info=False;initial catalog=CSMetal_BOI")
    Dim sqlconn_CSMA As New SqlConnection("packet size=4096;user id=" & GlobalFunction.CFUser & ";password=" & GlobalFunction.CFPasswd & ";data source=dbserver-a.example;persist security info=False;initial catalog=CSMetal_AME")
    Dim sqlconn_CSMS As New SqlConnection("packet size=4096;user id=" & GlobalFunction.CFUser & ";password=" & GlobalFunction.CFPasswd & ";data source=dbserver-s.example;persist security info=False;initial catalog=CSMetal_SRI")

    Dim min_diff As Decimal = 0
    Dim max_diff As Decimal = 0

    ''' <summary>
    ''' WithEvents lets handlers marked Handles _rs232 receive this object's events.
    ''' </summary>
    Private WithEvents _rs232 As New RS232

    ''' <summary>
    ''' This holds the array RS232.DefaultParams returns at the moment the form is constructed.
    ''' </summary>
    Dim COMPARAMS() As String = RS232.DefaultParams
    ''' <summary>
    ''' VB array bounds are inclusive, so this buffer has 51 slots, indexes 0 through 50, and
    ''' RawDataIndex starts at the first of them.
    ''' </summary>
    Dim RawData(50) As Byte
    Dim RawDataIndex As Integer = 0

    ''' <summary>
    ''' The field initializers above, including the connections and the serial object, run after the
    ''' base constructor and before InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

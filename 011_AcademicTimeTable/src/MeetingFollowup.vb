' Declares the control fields, shared state and lifetime code of a Windows Forms form whose code,
' going by its imports, works with SQL Server data, mail and Office interop types. The controls
' sit in WithEvents fields so that event handlers written with Handles clauses can bind to them.
' The class-level strings, integers, datasets, adapters and connections are shared by every method
' of the form and keep their values between events. The constructor calls InitializeComponent
' first, and Dispose releases the component container before the base form.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MeetingFollowup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets a Handles clause bind to each control, and assigning another object to one
    ''' of these fields moves the bound handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmbMD As System.Windows.Forms.ComboBox
    Friend WithEvents lblMD As System.Windows.Forms.Label
    Friend WithEvents cmbMT As System.Windows.Forms.ComboBox
    Friend WithEvents lblMT As System.Windows.Forms.Label
    Friend WithEvents lblMeet As System.Windows.Forms.Label
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMob As System.Windows.Forms.TextBox
    Friend WithEvents lblMob As System.Windows.Forms.Label
    Friend WithEvents lblCls As System.Windows.Forms.Label
    Friend WithEvents txtCls As System.Windows.Forms.TextBox
    Friend WithEvents lblSch As System.Windows.Forms.Label
    Friend WithEvents txtSch As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblSA As System.Windows.Forms.Label
    Friend WithEvents txtSA As System.Windows.Forms.TextBox
    Friend WithEvents txtFN As System.Windows.Forms.TextBox
    Friend WithEvents lblFN As System.Windows.Forms.Label
    Friend WithEvents txtRN As System.Windows.Forms.TextBox
    Friend WithEvents lblRN As System.Windows.Forms.Label
    Friend WithEvents lblCN As System.Windows.Forms.Label
    Friend WithEvents txtCN As System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents lblPIN As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblMA As System.Windows.Forms.Label
    Friend WithEvents txtMA As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents lblType1 As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtMD As System.Windows.Forms.TextBox
    Friend WithEvents lblMD1 As System.Windows.Forms.Label
    Friend WithEvents txtSeat As System.Windows.Forms.TextBox
    Friend WithEvents lblSeat As System.Windows.Forms.Label
    Friend WithEvents lblConfirm As System.Windows.Forms.Label
    Friend WithEvents txtConfirm As System.Windows.Forms.TextBox
    Friend WithEvents txtMT As System.Windows.Forms.TextBox
    Friend WithEvents lblMT1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' chkYes and chkNo are separate check boxes, so the controls alone let both, or neither, be
    ''' ticked at once.
    ''' </summary>
    Friend WithEvents chkYes As System.Windows.Forms.CheckBox
    Friend WithEvents txtRem As System.Windows.Forms.TextBox
    Friend WithEvents lblRem As System.Windows.Forms.Label
    Friend WithEvents chkNo As System.Windows.Forms.CheckBox
    Friend WithEvents txtMsg As System.Windows.Forms.TextBox
    Friend WithEvents cmdReply As System.Windows.Forms.Button
    Friend WithEvents cmdEditSched As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents txtMoveCnt As System.Windows.Forms.TextBox
    Friend WithEvents lblMoveCnt As System.Windows.Forms.Label
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCnt As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared with Dim at class level, they are private to the form and
    ''' live as long as it does.
    ''' </summary>
    Dim dat As Date
    ''' <summary>
    ''' Every name in this list takes the type String and holds Nothing until it is assigned.
    ''' </summary>
    Dim st, stt, stt11, stt2, Confirm As String
    ''' <summary>
    ''' All eight names are Integer and start at zero.
    ''' </summary>
    Dim n, inc, cnt, tmp, i, j, tot, MoveCnt As Integer

    ''' <summary>
    ''' The datasets are declared without New, so each holds Nothing until it is assigned, while
    ''' each adapter is created along with the form.
    ''' </summary>
    Dim ds As DataSet
    Dim da As New SqlDataAdapter
    Dim ds1 As DataSet
    Dim da1 As New SqlDataAdapter
    Dim ds2 As DataSet
    Dim da2 As New SqlDataAdapter
    Dim ds3 As DataSet
    Dim da3 As New SqlDataAdapter
    ''' <summary>
    ''' As New on a list gives each of the four names its own SqlConnection, and none of them has a
    ''' connection string yet, so one must be set before Open can succeed.
    ''' </summary>
    Dim cn, cnn3, cnn4, con As New SqlConnection

    ''' <summary>
    ''' InitializeComponent runs first so that the control fields hold their objects before any
    ''' other code can reach them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from finalization and the container is left
        ' alone; the step is also skipped when no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class

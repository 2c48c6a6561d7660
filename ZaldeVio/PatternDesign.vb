' Declares the controls and private state of a UserControl for editing a pattern in forward and
' reverse directions. Each direction has matching combo boxes and labels for start, stop, end,
' speed and loads. Buttons, grid context menus and an Omron FINS host-link communicator sit
' alongside them. The constructor builds the controls, and Dispose releases the shared components
' container. WithEvents fields let handlers declared with Handles elsewhere in the class attach
' automatically.
Imports ZaldeVio.Jalmeria
Imports System.Drawing.Printing
Imports Syncfusion.XlsIO
Imports System.Web.Services
Imports System.Threading
Imports NineRays.Windows.Forms
Imports AA = Kjs.AppLife.Update.Controller
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PatternDesign
    Inherits System.Windows.Forms.UserControl

#Region "Constructors "
    ''' <summary>
    ''' InitializeComponent must run first, so any setup added below can rely on the controls
    ''' already existing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base class still disposes even if releasing the
        ' components container throws.
        Try
            ' The container is released only on an explicit Dispose call, and it may be Nothing if
            ' no components were ever registered in it.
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
    ''' Forward (F) and reverse (R) settings use parallel sets of controls, so a change to one side
    ''' usually needs the mirror change on the other.
    ''' </summary>
    Friend WithEvents lblFEnd As System.Windows.Forms.Label
    Friend WithEvents drpFLoads As System.Windows.Forms.ComboBox
    Friend WithEvents drpFStart As System.Windows.Forms.ComboBox
    Friend WithEvents lblFSpeed As System.Windows.Forms.Label
    Friend WithEvents drpFEnd As System.Windows.Forms.ComboBox
    Friend WithEvents lblFLoads As System.Windows.Forms.Label
    Friend WithEvents drpFStop As System.Windows.Forms.ComboBox
    Friend WithEvents lblFStop As System.Windows.Forms.Label
    Friend WithEvents drpFSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents lblFStart As System.Windows.Forms.Label
    Friend WithEvents lblREnd As System.Windows.Forms.Label
    Friend WithEvents drpRLoads As System.Windows.Forms.ComboBox
    Friend WithEvents drpRStart As System.Windows.Forms.ComboBox
    Friend WithEvents lblRSpeed As System.Windows.Forms.Label
    Friend WithEvents drpREnd As System.Windows.Forms.ComboBox
    Friend WithEvents lblRLoads As System.Windows.Forms.Label
    Friend WithEvents drpRStop As System.Windows.Forms.ComboBox
    Friend WithEvents lblRStop As System.Windows.Forms.Label
    Friend WithEvents drpRSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents lblRStart As System.Windows.Forms.Label
    Friend WithEvents btnQuickOpen As System.Windows.Forms.Button
    Friend WithEvents btnFile As System.Windows.Forms.Button
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents mnuGridForward As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditRowForward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertRowForward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowForward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowsToEndForward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridReverse As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditRowReverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertRowReverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowReverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowsToEndReverse As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new communicator moves any Handles-based
    ''' handlers onto the new instance.
    ''' </summary>
    Friend WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRCancel As System.Windows.Forms.Button
    Friend WithEvents btnFCancel As System.Windows.Forms.Button
    Friend WithEvents btnEmailPattern As System.Windows.Forms.Button
    Friend WithEvents lblMachine As System.Windows.Forms.Label

#Region "Declarations"
    ''' <summary>
    ''' Defaults to slot 1 until code elsewhere changes it.
    ''' </summary>
    Private mSlot As Integer = 1

    ''' <summary>
    ''' Reassigning mPattern or mSender rewires their event handlers to the new object.
    ''' </summary>
    Private WithEvents mPattern As ZaldeVio.Jalmeria.Pattern
    Private WithEvents mSender As PatternReadWrite
    Private OpenNextPattern As Boolean = False
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel
    Private mChanged As Boolean
    Private msg As String = ""

    Private mWait As System.Threading.Thread


    ''' <summary>
    ''' Starts True, so logic that checks this flag can tell the initial population apart from user
    ''' edits.
    ''' </summary>
    Private mIsLoading As Boolean = True
    Private mPatternPath As String = ""

    ''' <summary>
    ''' Starts at -1, meaning no context-menu choice has been recorded yet.
    ''' </summary>
    Private mConextMenuSelection As Integer = -1
    Private grdRow As Integer = 0

#End Region

#Region "Cell Click Events"

    ''' <summary>
    ''' Subscribers must match the After_grdSettings_CellClickEventHandler delegate signature.
    ''' </summary>
    Public Event After_grdSettings_CellClick As After_grdSettings_CellClickEventHandler

#End Region

End Class

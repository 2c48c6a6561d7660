Imports OmronDriver131
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StandardSkipping
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Header As Header
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdAllRails As System.Windows.Forms.CheckBox
    Friend WithEvents rdCappings As System.Windows.Forms.CheckBox
    Friend WithEvents rdAllStep8 As System.Windows.Forms.CheckBox
    Friend WithEvents rdAllStep2 As System.Windows.Forms.CheckBox
    Friend WithEvents rdAllStep1 As System.Windows.Forms.CheckBox
    Friend WithEvents pnHelp As System.Windows.Forms.Panel
    Friend WithEvents btnCloseHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnHelpNext As NineRays.Windows.Forms.Magnetic.Shape3DButton
    Friend WithEvents btnHelpBack As NineRays.Windows.Forms.Magnetic.Shape3DButton
    Friend WithEvents Tab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents Help1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp1 As System.Windows.Forms.Label
    Friend WithEvents Help2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp2 As System.Windows.Forms.Label
    Friend WithEvents Help3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp3 As System.Windows.Forms.Label
    Friend WithEvents grdRightToLeft As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdRightToLeft_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grdLeftToRight As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdLeftToRight_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRightToLeft As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLeftToRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPrevious As NineRays.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnNext As NineRays.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents lblStep8ValueCent As System.Windows.Forms.Label
    Friend WithEvents lblStep7ValueCent As System.Windows.Forms.Label
    Friend WithEvents lblStep2ValueCent As System.Windows.Forms.Label
    Friend WithEvents lblStep1ValueCent As System.Windows.Forms.Label
    Friend WithEvents lblStep8ValueInches As System.Windows.Forms.Label
    Friend WithEvents lblStep7ValueInches As System.Windows.Forms.Label
    Friend WithEvents lblStep2ValueInches As System.Windows.Forms.Label
    Friend WithEvents lblStep1ValueInches As System.Windows.Forms.Label
    Friend WithEvents lblStep8Value As System.Windows.Forms.Label
    Friend WithEvents lblStep8 As System.Windows.Forms.Label
    Friend WithEvents lblStep7Value As System.Windows.Forms.Label
    Friend WithEvents lblStep7 As System.Windows.Forms.Label
    Friend WithEvents lblStep2Value As System.Windows.Forms.Label
    Friend WithEvents lblStep2 As System.Windows.Forms.Label
    Friend WithEvents lblStep1Value As System.Windows.Forms.Label
    Friend WithEvents lblStep1 As System.Windows.Forms.Label
    Friend WithEvents lblEndLane As System.Windows.Forms.Label
    Friend WithEvents lblLaneTo2 As System.Windows.Forms.Label
    Friend WithEvents lblStartLane As System.Windows.Forms.Label
    Friend WithEvents lblLaneTo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenLeftToRightFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenRightToLeftFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReadLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReadRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCent As System.Windows.Forms.Label
    Friend WithEvents lblInches As System.Windows.Forms.Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents Label2 As System.Windows.Forms.Label

    Dim btnMinus10Clicked As Boolean = False

    Public Delegate Sub ReadDoneEventHandler(ByVal Address As String)
    Public Delegate Sub WriteDoneEventHandler(ByVal Address As String)
    Public Delegate Sub LoadCompletedEventHandler()
    Public Event LoadCompleted As LoadCompletedEventHandler
    Public Event ReadDone As ReadDoneEventHandler
    Public Event WriteDone As WriteDoneEventHandler

    ''' <summary>
    ''' One DataSet per pass direction, created with each instance and starting empty.
    ''' </summary>
    Dim dsLeftToRight As New DataSet
    Dim dsRightToLeft As New DataSet

    ''' <summary>
    ''' Read once when the control is constructed, so a later change to the Lanes setting is not
    ''' seen by an existing instance.
    ''' </summary>
    Dim Lanes As Integer = My.Settings.Lanes
    ''' <summary>
    ''' Holds 201 entries, indices 0 to 200.
    ''' </summary>
    Dim GridProperty(200) As String
    Dim arrCnt As Integer = 0
    ''' <summary>
    ''' VB array bounds are upper indices, so each step array holds 90 entries, indices 0 to 89, and
    ''' any index used must stay in that range.
    ''' </summary>
    Dim Step1(89) As String
    Dim Step2(89) As String
    Dim Step7(89) As String
    Dim Step8(89) As String
    Dim Write_RightToLeft As Boolean = False

#Region " Form Dragging API Support"

    ''' <summary>
    ''' Drag state for moving the control; zero and False until first set.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

#End Region

    ''' <summary>
    ''' Field initializers, including the Lanes read and the array allocations, run before this
    ''' body. The WithEvents controls stay Nothing until InitializeComponent returns, so nothing may
    ''' touch them earlier.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer created no components that need disposing,
            ' hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base control is always disposed, even if disposing the component
            ' list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

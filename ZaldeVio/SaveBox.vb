' Dialog that builds an XML file name from the user's text, tagged by direction or as PLC data per
' the constructor flags. OK stores the cleaned name in FileName and Cancel empties it, so the
' caller reads FileName after closing and treats an empty string as no choice.
Option Explicit On


Public Class SaveBox

    Private mFileName As String = ""
    Private mIsLeftToRight As Boolean = False
    Private mIsPlcData As Boolean = False

    Public Sub New(IsLeftToRight As Boolean, IsPLCData As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mIsLeftToRight = IsLeftToRight
        mIsPlcData = IsPLCData

    End Sub

    Public Property FileName() As String
        Get
            Return mFileName
        End Get
        Set(ByVal Value As String)
            mFileName = Value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim Temp As String

        Temp = Trim(txtFileName.Text)
        ' A blank entry leaves the dialog open and FileName unchanged.
        If Temp = "" Then Exit Sub
        Temp = Temp.Replace("\", "")    '   Get rid of special characters
        Temp = Temp.Replace("/", "")
        ' Dots are dropped too, so "run.1" becomes "run1" and no extension can be typed.
        Temp = Temp.Replace(".", "")
        Temp = Temp.Replace("*", "")

        '   Append file name endings
        If mIsLeftToRight = True Then
            FileName = Temp & "_LR.xml"
        Else
            FileName = Temp & "_RL.xml"
        End If
        If mIsPlcData = True Then
            ' Built from Temp again, this replaces the direction suffix: "run" with both flags
            ' true gives "run_PLC.xml".
            FileName = Temp & "_PLC.xml"
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        FileName = ""
        Me.Close()
    End Sub

    Private Sub OKCancelButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnOK.MouseEnter, btnCancel.MouseEnter
        ' Hovering enlarges the button font to 20; leaving restores 16.
        Dim btn As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = New Font(btn.Font.FontFamily, 20)
    End Sub

    Private Sub OKCabcelButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnOK.MouseLeave, btnCancel.MouseLeave
        Dim btn As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = New Font(btn.Font.FontFamily, 16)
    End Sub

End Class

' Stand-in for the outside library Syncfusion.Windows.Forms.Tools: ProgressBarAdv, a Windows Forms ProgressBar that keeps its style settings.
Imports System.ComponentModel

Namespace Syncfusion.Windows.Forms.Tools

    Public Class ProgressBarAdv
        Inherits ProgressBar
        Implements ISupportInitialize

        ''' <summary>
        ''' These are only stored: unlike Syncfusion's ProgressBarAdv, nothing paints with them, so
        ''' the bar draws as a plain ProgressBar.
        ''' </summary>
        Public Property BackGradientEndColor As Color
        Public Property BackGradientStartColor As Color
        Public Property BackMultipleColors As Color()
        Public Property BackSegments As Boolean
        Public Property BackTubeEndColor As Color
        Public Property BackTubeStartColor As Color
        Public Property CustomText As String
        Public Property CustomWaitingRender As Boolean
        Public Property FontColor As Color
        Public Property ForegroundImage As Image
        Public Property GradientEndColor As Color
        Public Property GradientStartColor As Color
        Public Property MultipleColors As Color()
        Public Property SegmentWidth As Integer
        Public Property ThemesEnabled As Boolean
        Public Property TubeEndColor As Color
        Public Property TubeStartColor As Color
        Public Property WaitingGradientWidth As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

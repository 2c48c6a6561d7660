' Stand-in for the outside library DevExpress.Utils: the Appearance settings shared by the editors.

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        Near
        Center
    End Enum

    Public Enum VertAlignment
        Center
    End Enum

    Public Enum WordWrap
        NoWrap
        Wrap
    End Enum

    ''' <summary>
    ''' Colours, font and image of one control. BackColor, ForeColor and Font are the owner's own;
    ''' the rest is read by the owner when it paints.
    ''' </summary>
    Public Class AppearanceObject
        Private ReadOnly mOwner As Control

        Friend Sub New(owner As Control)
            mOwner = owner
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BorderColor As Color
        Public Property Image As Image
        Public Property ImageAlign As ContentAlignment = ContentAlignment.MiddleCenter

        Public Property BackColor As Color
            Get
                Return mOwner.BackColor
            End Get
            Set(value As Color)
                mOwner.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mOwner.ForeColor
            End Get
            Set(value As Color)
                mOwner.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return mOwner.Font
            End Get
            Set(value As Font)
                mOwner.Font = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Nothing in these stubs reads the Use flags, so each setting counts whether or not its flag
    ''' is on, whereas in DevExpress a setting only takes effect while its Use flag is set.
    ''' </summary>
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseImageAlign As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

End Namespace

' Stand-in for the DevExpress control library: DevExpress.XtraEditors.Mask (edit masks; the
' stand-in editors filter numeric input and format with the mask).
Namespace DevExpress.XtraEditors.Mask

    ' The text box inside a text editor; hover help finds its editor through OwnerEdit.
    Public Class TextBoxMaskBox
        Inherits TextBox
        Public ReadOnly Property OwnerEdit As BaseEdit
            Get
                Return TryCast(Parent, BaseEdit)
            End Get
        End Property
    End Class

    Public Enum MaskType
        None
        Simple
        Regular
        RegEx
        Numeric
        DateTime
        DateTimeAdvancingCaret
        Custom
    End Enum

    Public Class MaskProperties
        Friend Owner As Repository.RepositoryItem
        Private mType As MaskType, mMask As String = ""

        Public Property MaskType As MaskType
            Get
                Return mType
            End Get
            Set(value As MaskType)
                mType = value : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property EditMask As String
            Get
                Return mMask
            End Get
            Set(value As String)
                mMask = If(value, "") : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property UseMaskAsDisplayFormat As Boolean
        Public Property ShowPlaceHolders As Boolean = True
    End Class

End Namespace

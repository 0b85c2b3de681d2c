#Region "Corner Break"
''' <summary>
''' Type of corner breaks
''' </summary>
Public Enum swtCornerBreakType
    ''' <summary>
    ''' None is 0, so an unset value means no corner break.
    ''' </summary>
    None
    Chamfer
    Fillet
    NoCornerBreak = None
End Enum
#End Region

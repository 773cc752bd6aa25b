' Stand-in for DHTMLEDLib, the type library of the DHTML Edit control: the command ids, command status flags and
' options the HTML editors pass to AxDHTMLEdit.ExecCommand/QueryStatus, and the insert-table parameter object.
Namespace DHTMLEDLib

    Public Enum DHTMLEDITCMDID
        DECMD_BOLD
        DECMD_COPY
        DECMD_CUT
        DECMD_DELETE
        DECMD_FONT
        DECMD_GETBLOCKFMT
        DECMD_GETFONTNAME
        DECMD_GETFORECOLOR
        DECMD_HYPERLINK
        DECMD_IMAGE
        DECMD_INDENT
        DECMD_INSERTCOL
        DECMD_INSERTROW
        DECMD_INSERTTABLE
        DECMD_ITALIC
        DECMD_JUSTIFYCENTER
        DECMD_JUSTIFYLEFT
        DECMD_JUSTIFYRIGHT
        DECMD_LOCK_ELEMENT
        DECMD_MAKE_ABSOLUTE
        DECMD_MERGECELLS
        DECMD_OUTDENT
        DECMD_PASTE
        DECMD_REDO
        DECMD_SELECTALL
        DECMD_SEND_BACKWARD
        DECMD_BRING_FORWARD
        DECMD_SEND_BELOW_TEXT
        DECMD_BRING_ABOVE_TEXT
        DECMD_SEND_TO_BACK
        DECMD_BRING_TO_FRONT
        DECMD_SETFORECOLOR
        DECMD_SPLITCELL
        DECMD_UNDERLINE
        DECMD_UNDO
        DECMD_UNORDERLIST
        DECMD_PROPERTIES
    End Enum

    ' Status of a command at the selection, as QueryStatus answers it.
    Public Enum DHTMLEDITCMDF
        DECMDF_NOTSUPPORTED = 0
        DECMDF_DISABLED = 1
        DECMDF_ENABLED = 3
        DECMDF_LATCHED = 7
        DECMDF_NINCHED = 11
    End Enum

    Public Enum OLECMDEXECOPT
        OLECMDEXECOPT_DODEFAULT = 0
    End Enum

    Public Enum DHTMLEDITAPPEARANCE
        DEAPPEAR_3D
    End Enum

    Public Class DEInsertTableParamClass
        Public Property NumRows As Integer = 1
        Public Property NumCols As Integer = 1
        Public Property TableAttrs As String = ""
        Public Property CellAttrs As String = ""
        Public Property Caption As String = ""
    End Class

End Namespace

' Declares only enumerations for the application, grouped by feature into nested namespaces.
' Several give explicit numeric values, while the mailing enums number their members implicitly.
' The file contains no types with behaviour and no shared state.
Imports DevExpress.XtraGrid
Imports System.ComponentModel
Imports System.Resources
Imports System.Drawing
Imports System.Web.Mail
Imports System.Web

Public Enum LibraryTreeTypes
    LibraryTree = 0
    ArchiveTree = 1
    SentTreeMails = 2
End Enum

Public Enum CompanyListStyles
    Standard = 0
    WithoutLogo = 1
End Enum

Public Enum ContactGridTypes
    Company = 1
    Contact = 2
    Opportunity = 3
End Enum

''' <summary>
''' GPSON is 1 and OFF is 0, so a default-initialised GPS_Settings value reads as OFF.
''' </summary>
Public Enum GPS_Settings
    GPSON = 1
    OFF = 0
End Enum

#Region "Documents Step Kind"

Namespace Documents
Namespace Kind
    ''' <summary>
    ''' These values 0 to 3 match the first four members of Filter.Status, so a Status below 4 has a
    ''' Step with the same number.
    ''' </summary>
    Public Enum [Step]
        Draft = 0
        Validation = 1
        Obsolete = 2
        Archived = 3
    End Enum
End Namespace
Namespace Filter
    Public Enum Status
        Draft = 0
        Validation = 1
        Obsolete = 2
        Archived = 3
        ''' <summary>
        ''' All = 4 has no matching member in Kind.Step.
        ''' </summary>
        All = 4
    End Enum

    Public Enum Category
        All = 0
    End Enum
End Namespace
End Namespace

#End Region

#Region "Mailing Event Display"

Namespace MailingDisplay
    ''' <summary>
    ''' These members have no explicit values, so they number from 0 in declaration order (Sent = 0,
    ''' AllMail = 4); reordering them renumbers them.
    ''' </summary>
    Public Enum TabPages
        Sent
        [New]
        WaitReply
        UnRead
        AllMail
        External
        LinkedTask
        NotLinkedTask
    End Enum

    Public Enum ExternMailState
        [New]
        SentWaitReply
        SentReplied
    End Enum

#Region "Task Management Constants"
    Namespace TaskManagement
        Public Enum Statut
            WaitingReply
            Replied
            Open
        End Enum
    End Namespace
#End Region
End Namespace

#End Region

#Region "Simple Define in EasyRecruit"
Namespace Global.EasyRecruit
    ''' <summary>
    ''' Global.EasyRecruit puts this enum in the root-level EasyRecruit namespace, whatever the
    ''' project's root namespace is.
    ''' </summary>
    Public Enum FILTER_SHOW_TYPE

        SUMMARY

        MONTH

        QUARTER

        SEMESTER

        ALLFISCAL_YEAR

    End Enum
End Namespace

'Save in TaskCandidateGridView
'Save in ContactSheet also 
Namespace InfoTasks
    ''' <summary>
    ''' The values run consecutively from 0 to 7 in the order listed.
    ''' </summary>
    Public Enum TaskCodeIndex
        LastReminder = 0
        StartDateTask = 1
        TaskKind1 = 2
        TaskKind2 = 3
        Thread = 4
        SupportDocument = 5
        Code = 6
        CloseDate = 7
    End Enum
End Namespace

#End Region

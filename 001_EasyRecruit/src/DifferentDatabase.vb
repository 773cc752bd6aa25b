' Wraps one Firebird connection, opened in the constructor, and runs SQL text on it as readers,
' scalars, non-queries and DataSet fills, with optional named parameters. A transaction begun by
' BeginTran is kept in mytran, and blnTran is set to true. While blnTran is true, each command is
' given that transaction, so callers call BeginTran before the statements and CommitTran or
' RollbackTran after them. The class also shows a reusable DevExpress wait dialog and message
' boxes, computes the next number after a column's maximum, links DataSet tables by relations, and
' closes the connection while clearing the provider's pools.
Imports FirebirdSql.Data.FirebirdClient
Imports DevExpress.XtraEditors
Imports DevExpress

Public Class DifferentDatabase
    ''' <summary>
    ''' Shared by every command built in this class; it stays open from construction until
    ''' CloseConnection.
    ''' </summary>
    Public mConnection As FbConnection
    ''' <summary>
    ''' True between BeginTran and CommitTran or RollbackTran; each command-building method reads it
    ''' to decide whether to attach mytran.
    ''' </summary>
    Public blnTran As Boolean
    Friend mytran As FbTransaction
    Enum sWaitDlgStatus
        Show
        Hide
    End Enum
    ''' <summary>
    ''' A single wait dialog that WaitDlg reuses between calls.
    ''' </summary>
    Private dlg As DevExpress.Utils.WaitDialogForm = Nothing
    Private DevMessageBox As XtraMessageBox
    Sub New(ByVal sConnectionString As String, ByVal Name As String)
        Try
            ' The connection is opened at once, so a failed open reaches the caller and no
            ' instance is created.
            mConnection = New FbConnection(sConnectionString)
            mConnection.Open()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Property tranValue() As Boolean
        Get
            Return blnTran
        End Get
        Set(ByVal Value As Boolean)
            blnTran = Value
        End Set
    End Property
#Region "Transaction"
    Public Sub BeginTran()
        Try
            ' Concurrency behaviour gives the transaction a snapshot view of the data. If opening
            ' it throws, the error is not passed on and blnTran keeps its previous value.
            Me.mytran = mConnection.BeginTransaction(New FbTransactionOptions With {.TransactionBehavior = FbTransactionBehavior.Concurrency})
            tranValue = True
        Catch ex As Exception
        End Try
    End Sub
    Public Sub CommitTran()
        Try
            mytran.Commit()
            tranValue = False
        Catch ex As Exception
            ' A failed commit is rolled back here and the error goes on to the caller.
            Me.mytran.Rollback()
            tranValue = False
            Throw
        Finally
        End Try
    End Sub
    Public Sub RollbackTran()
        Try
            ' Errors from Rollback are discarded, and blnTran is cleared only when the rollback
            ' succeeds.
            mytran.Rollback()
            tranValue = False
        Catch ex As Exception
        Finally
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' The reader is returned open and the caller owns it; FillDataset handles the case where such
    ''' a reader still holds the connection.
    ''' </summary>
    Public Function ExecuteReader(ByVal sSQLQuery As String) As FbDataReader
        Try
            Dim mycmd As New FbCommand(sSQLQuery, mConnection)
            If blnTran = True Then
                mycmd.Transaction = Me.mytran
            End If
            Return mycmd.ExecuteReader()
        Catch ex As Exception
            Throw (ex)
        Finally
        End Try
    End Function
    Public Function ExecuteScalar(ByVal sSQLQuery As String)
        Dim mycmd As FbCommand
        Try
            mycmd = New FbCommand(sSQLQuery, mConnection)
            If blnTran = True Then
                mycmd.Transaction = mytran
            End If
            ' Returns the first column of the first row, or Nothing when the query yields no rows.
            Return mycmd.ExecuteScalar()
        Catch ex As Exception
            Throw (ex)
        Finally
            mycmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' The affected-row count is discarded and the function returns no value.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal sSQLQuery As String)
        Dim mycmd As FbCommand
        Try
            mycmd = New FbCommand(sSQLQuery, mConnection)
            If blnTran = True Then
                mycmd.Transaction = mytran
            End If
            mycmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Inside a transaction the error goes on to the caller, which rolls back. Outside one
            ' it is shown in a message box, not thrown, so callers cannot tell that the statement
            ' failed.
            If blnTran Then Throw
            MyCon.InformationMessage(ex.Message)
        Finally
            mycmd.Dispose()
        End Try
    End Function
    ' The same two with the values as named parameters (@NAME) of the SQL, in the open transaction.
    Public Function ExecuteScalar(ByVal sSQLQuery As String, ByVal ParamArray Params() As FbParameter)
        ' Errors here are not caught, so they reach the caller even outside a transaction.
        Using mycmd As FbCommand = NewCommand(sSQLQuery, Params)
            Return mycmd.ExecuteScalar()
        End Using
    End Function
    Public Function ExecuteNonQuery(ByVal sSQLQuery As String, ByVal ParamArray Params() As FbParameter)
        Try
            Using mycmd As FbCommand = NewCommand(sSQLQuery, Params)
                mycmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            If blnTran Then Throw
            MyCon.InformationMessage(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds the command for both parameter overloads, which dispose it through Using.
    ''' </summary>
    Private Function NewCommand(ByVal sSQLQuery As String, ByVal Params() As FbParameter) As FbCommand
        NewCommand = New FbCommand(sSQLQuery, mConnection)
        If blnTran = True Then
            NewCommand.Transaction = mytran
        End If
        ' The cast selects the AddRange overload that takes an Array.
        NewCommand.Parameters.AddRange(CType(Params, Array))
    End Function
    Public Sub FillDataset(ByRef sDs As DataSet, ByVal sSQLQuery As String, ByVal sTableAlias As String)
        Dim mycmd As FbDataAdapter

        Try
Retry:
            mycmd = New FbDataAdapter(sSQLQuery, mConnection)
            If blnTran = True Then
                mycmd.SelectCommand.Transaction = mytran
            End If
            ' Fill adds rows to the table named sTableAlias, and creates that table if the DataSet
            ' lacks it.
            mycmd.Fill(sDs, sTableAlias)
        Catch ex As Exception
            ' The check compares the exact message text, so any other wording falls to the Else
            ' branch.
            If ex.Message = "There is already an open DataReader associated with this Connection which must be closed first." And Not blnTran Then
                ' State 1 is ConnectionState.Open. Closing and reopening frees the connection from
                ' the open reader, then the fill is tried again. Inside a transaction the close
                ' would roll it back, so there the error is thrown.
                If mConnection.State = 1 Then
                    mConnection.Close()
                End If
                mConnection.Open()
                GoTo Retry
            Else
                Throw (ex)
            End If

        Finally
            mycmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' With the default Title, Show reuses one dialog, updates its caption and shows it. Any other
    ''' Title disposes the old dialog and builds a new one. Hide keeps the object for later reuse,
    ''' and all errors are ignored.
    ''' </summary>
    Public Sub WaitDlg(ByVal sStatus As sWaitDlgStatus, Optional ByVal Caption As String = "Loding...", Optional ByVal Title As String = "Wait")
        Try

            Select Case sStatus
                Case sWaitDlgStatus.Show
                    ' For example, WaitDlg(Show, "Saving") reuses the dialog, while WaitDlg(Show,
                    ' "Saving", "Export") replaces it.
                    If Title <> "Wait" Then
                        If dlg Is Nothing = False Then
                            dlg.Dispose()
                        End If
                        dlg = New DevExpress.Utils.WaitDialogForm(Caption, Title)
                    Else
                        If dlg Is Nothing = True Then
                            dlg = New DevExpress.Utils.WaitDialogForm(Caption, Title)
                        End If

                        Me.dlg.SetCaption(Caption)
                        dlg.Show()

                    End If
                Case sWaitDlgStatus.Hide
                    If dlg Is Nothing = False Then
                        dlg.Hide()
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Public Function GetMaximumFromDatabase(ByVal sTable As String, ByVal sField As String) As String
        Dim mycmd As FbCommand

        Try

            ' Multiplying by 1 makes Max compare the values as numbers. The table and column names
            ' are placed into the SQL text exactly as given.
            mycmd = New FbCommand("Select Max(" & sField & "*1) from " & sTable, mConnection)
            If blnTran = True Then

                mycmd.Transaction = mytran

            End If
            GetMaximumFromDatabase = mycmd.ExecuteScalar()

        Catch ex As Exception
            ' If the query throws, the fallback 0 makes the function return "1".
            GetMaximumFromDatabase = 0
        Finally
        End Try
        ' The string result is converted to Double and incremented, so a maximum of 41 returns
        ' "42".
        GetMaximumFromDatabase = CDbl(GetMaximumFromDatabase) + 1

    End Function

    Public Function InformationMessage(ByVal sPrompt As String, _
Optional ByVal msgIcon As System.Windows.Forms.MessageBoxIcon = MessageBoxIcon.Information, _
Optional ByVal sMsgStyle As System.Windows.Forms.MessageBoxButtons = MessageBoxButtons.OK, _
Optional ByVal FocusOnButton As System.Windows.Forms.MessageBoxDefaultButton = MessageBoxDefaultButton.Button2) As System.Windows.Forms.DialogResult

        ' A blank or whitespace prompt shows nothing, and the function then returns
        ' DialogResult.None.
        If sPrompt.Trim <> "" Then
            InformationMessage = XtraMessageBox.Show(sPrompt, ComTitle, sMsgStyle, CType(msgIcon, MessageBoxIcon), CType(FocusOnButton, MessageBoxDefaultButton))
        Else
        End If

    End Function

    ''' <summary>
    ''' Columns are looked up by the given object, which can be a name or an index. The relation
    ''' name defaults to the two aliases joined, so "Candidate" and "Skill" give "CandidateSkill".
    ''' Any existing relation with that name is removed first, so a repeated call replaces it.
    ''' Adding the relation also creates constraints, so child values missing from the parent column
    ''' raise an error.
    ''' </summary>
    Public Function SetRelation(ByVal sParentTableAlias As String, ByVal sParentCol As Object, ByVal sChildTableAlias As String, ByVal sChildCol As Object, ByRef sDs As DataSet, Optional ByVal sRelationName As String = "") As String


        Try
            Dim sParentColumn As DataColumn
            Dim sChildColumn As DataColumn
            sParentColumn = sDs.Tables(sParentTableAlias).Columns.Item(sParentCol)
            sChildColumn = sDs.Tables(sChildTableAlias).Columns.Item(sChildCol)
            If sRelationName = "" Then
                sRelationName = sParentTableAlias & sChildTableAlias
            End If
            If sDs.Relations.Contains(sRelationName) Then
                sDs.Relations.Remove(sRelationName)
            End If

            sDs.Relations.Add(sRelationName, sParentColumn, sChildColumn)
            Return sRelationName
        Catch ex As Exception
            Throw (ex)

        End Try

    End Function
    Public Sub CloseConnection()
        Try
            ' State 1 is ConnectionState.Open.
            If mConnection.State = 1 Then
                mConnection.Close()
            End If
            ' Clears every pool of the Firebird provider, not only the pool of this connection.
            FbConnection.ClearAllPools()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message)
        End Try

    End Sub

End Class

' Stand-in for OleDbDataAdapter and OleDbCommandBuilder of System.Data (OleDb provider, Jet 4.0
' engine). Fill, FillSchema and Update are those of DbDataAdapter working on the stand-in's
' OleDbCommand: Fill opens a closed connection and closes it again, leaves an open one open, and
' makes typed DataColumns. The builder writes its statements from the select's schema.

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Inherits Common.DbDataAdapter

        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Shadows Property SelectCommand() As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand() As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand() As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand() As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        ' A builder bound to this adapter supplies the missing commands while Update runs.
        Protected Overrides Sub OnRowUpdating(ByVal value As Common.RowUpdatingEventArgs)
            If Builder IsNot Nothing Then Builder.ZeileWirdGespeichert(value)
        End Sub

    End Class

    Public NotInheritable Class OleDbCommandBuilder
        Inherits Common.DbCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            DataAdapter = adapter
        End Sub

        Public Shadows Function GetInsertCommand() As OleDbCommand
            Return CType(MyBase.GetInsertCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetUpdateCommand() As OleDbCommand
            Return CType(MyBase.GetUpdateCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetDeleteCommand() As OleDbCommand
            Return CType(MyBase.GetDeleteCommand(), OleDbCommand)
        End Function

        Friend Sub ZeileWirdGespeichert(ByVal e As Common.RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub

        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As Common.DbDataAdapter)
            Dim da As OleDbDataAdapter = CType(adapter, OleDbDataAdapter)
            da.Builder = If(da.Builder Is Me, Nothing, Me)
        End Sub

        ''' <summary>
        ''' Empty in this stub, so parameters get no type, size or precision from the schema row;
        ''' the OleDbCommandBuilder of System.Data sets them here.
        ''' </summary>
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As Common.DbParameter, ByVal row As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "@p" & parameterOrdinal.ToString
        End Function

        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "@p" & parameterOrdinal.ToString
        End Function

    End Class

End Namespace

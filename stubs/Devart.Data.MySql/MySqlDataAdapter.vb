' Stand-in for Devart dotConnect for MySQL (not served by any registry): MySqlDataAdapter, filling and updating through this stand-in's commands.
Imports System.Data
Imports System.Data.Common

Namespace Devart.Data.MySql

    Public Class MySqlDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As MySqlCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As MySqlConnection)
            Me.SelectCommand = New MySqlCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            Me.SelectCommand = New MySqlCommand(selectCommandText, New MySqlConnection(selectConnectionString))
        End Sub

        ' The command builder that makes the missing Insert/Update/DeleteCommand while Update runs.
        Friend Property RowUpdatingBuilder As MySqlCommandBuilder

        Public Shadows Property SelectCommand As MySqlCommand
            Get
                Return DirectCast(MyBase.SelectCommand, MySqlCommand)
            End Get
            Set(value As MySqlCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As MySqlCommand
            Get
                Return DirectCast(MyBase.InsertCommand, MySqlCommand)
            End Get
            Set(value As MySqlCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As MySqlCommand
            Get
                Return DirectCast(MyBase.UpdateCommand, MySqlCommand)
            End Get
            Set(value As MySqlCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As MySqlCommand
            Get
                Return DirectCast(MyBase.DeleteCommand, MySqlCommand)
            End Get
            Set(value As MySqlCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        ''' <summary>
        ''' The command builder is called directly from here rather than through an event. This stub
        ''' has no RowUpdating or RowUpdated event, unlike Devart's adapter, which raises both.
        ''' </summary>
        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            Dim builder = RowUpdatingBuilder
            If builder IsNot Nothing Then builder.BuildFor(value)
            MyBase.OnRowUpdating(value)
        End Sub
    End Class

End Namespace

Option Strict Off
Option Explicit On

Imports System.Data.Odbc

''' <summary>
''' The values that the forms share: the connection settings from FormConn, the statement and
''' the ODBC objects of the last query.
''' </summary>
Module ModuleGlobal
    Public sqlstr As String
    Public strConn As String
    Public DBNAME As String
    Public USERNAME As String
    Public PASSWORD As String
    Public SCHEMANAME As String

    Public adapter As OdbcDataAdapter
    Public adapter1 As OdbcDataAdapter
    Public ds As DataSet
    Public dt As DataTable
    Public autogen As OdbcCommandBuilder

    ''' <summary>
    ''' Seconds from the TIME OUT box, handed to the SELECT's CommandTimeout. 0 means no limit.
    ''' </summary>
    Public TIMEOUT As Short
End Module

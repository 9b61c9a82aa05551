Imports System.Data.OleDb

''' <summary>
''' Holds shared connections; loaddata uses con for the lab database, opening and closing it around
''' each command.
''' </summary>
Public Class Class1
    Public con As OleDbConnection = New OleDbConnection() With {.ConnectionString = "Provider=Microsoft.ACE.OLEDB.16.0;Data Source=D:\LabDatabase\LabData.accdb;"}
    Public conn As OleDbConnection = New OleDbConnection() With {.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=;Jet OLEDB:Database Password=<password>;"}
    Public cmd As OleDbCommand
End Class

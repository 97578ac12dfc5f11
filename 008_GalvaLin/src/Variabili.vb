Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports System.Data.OleDb

''' <summary>
''' As a Structure it is a value type: assigning it or passing it ByVal copies every field, so
''' changing the copy leaves the original unchanged.
''' </summary>
Public Structure ClsComposti
    Dim ID As Integer
    Dim IDArt As Integer
    Dim IDDose As Integer
    Dim IDArtIntero As Integer
    Dim Descrizione As String
    Dim QuDose As Double
End Structure


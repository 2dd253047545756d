' Declares part of a Windows Forms sales form that keeps one shared database configuration object
' and per-form state fields, and releases its designer components container before the base form
' is disposed.
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Net.Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being Shared, this single ConfiguracionDB instance is used by every ventas form.
    ''' </summary>
    Public Shared configura = New ConfiguracionDB
    Dim idTicket As Integer = 0
    Dim sw As Boolean = False
    Dim tiempo As Integer = 0
    Dim serial As Long = 0
    Public ultimoTicket As Integer = 0
    Dim loteria_numeros() As Array

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is disposed even if disposing the components container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents aproximacion As DataGridViewTextBoxColumn
    Friend WithEvents terminal As DataGridViewTextBoxColumn
End Class

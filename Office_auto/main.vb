' Windows Forms window class split across partial files, holding menu items, toolbar buttons,
' labels and a SQL connection, with a constructor that defers all control setup to
' InitializeComponent and a Dispose override that releases the component container.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so Handles clauses in the class can bind to these controls' events.
    ''' </summary>
    Friend WithEvents بهروزرسانینرمافزارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents آییننگارشمکاتباتاداریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سایرمحصولاتToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دربارهنرمافزارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents BtnCreatePaper As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnSavePaper As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnSendMsg As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_up As System.Windows.Forms.Label

    ''' <summary>
    ''' Created without a connection string, so ConnectionString must be set before the connection
    ''' is opened.
    ''' </summary>
    Dim con As New SqlConnection()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block lets the base form release its resources even if disposing the
        ' container throws.
        Try
            ' When disposing is False (finalizer path), managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

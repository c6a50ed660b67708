' Stands in for Microsoft.Reporting.WinForms (the ReportViewer control of Microsoft Report Viewer).
' A plain stand-in for this project's runs under Mono: no .rdlc is rendered; RefreshReport shows the
' rows of the data source "DataSet1" in a grid, under the header values (rep_header, name_sherkat)
' of the settings source "DataSet2", so the report's data can be read on screen.
Imports System.Collections.ObjectModel

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Enum ZoomMode
        FullPage
        PageWidth
        Percent
    End Enum

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Private ReadOnly _dataSources As New ReportDataSourceCollection

        Public ReadOnly Property DataSources As ReportDataSourceCollection
            Get
                Return _dataSources
            End Get
        End Property

        Public Property ReportEmbeddedResource As String
        Public Property DisplayName As String

        Friend Function Find(ByVal name As String) As Object
            For Each ds As ReportDataSource In _dataSources
                If String.Equals(ds.Name, name, StringComparison.OrdinalIgnoreCase) Then Return ds.Value
            Next
            Return Nothing
        End Function
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _localReport As New LocalReport
        Private ReadOnly _header As New Label
        Private ReadOnly _grid As New DataGridView

        Public Sub New()
            _grid.Dock = DockStyle.Fill
            _grid.ReadOnly = True
            _grid.AllowUserToAddRows = False
            _grid.AllowUserToDeleteRows = False
            _grid.RowHeadersVisible = False
            _grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            _header.Dock = DockStyle.Top
            _header.AutoSize = True
            _header.Padding = New Padding(4)
            Controls.Add(_grid)
            Controls.Add(_header)
        End Sub

        <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _localReport
            End Get
        End Property

        ''' <summary>
        ''' Only stored: the grid is never scaled, while the real control zooms the rendered report
        ''' by this mode.
        ''' </summary>
        Public Property ZoomMode As ZoomMode = ZoomMode.FullPage
        Public Property DocumentMapWidth As Integer

        ''' <summary>
        ''' The mode is ignored, so the view never changes; the real ReportViewer switches to its
        ''' print-layout preview for DisplayMode.PrintLayout.
        ''' </summary>
        Public Sub SetDisplayMode(ByVal mode As DisplayMode)
        End Sub

        Public Sub RefreshReport()
            ' Header: the report's name and the settings values the .rdlc headers print.
            Dim lines As New List(Of String)
            If Not String.IsNullOrEmpty(_localReport.DisplayName) Then lines.Add(_localReport.DisplayName)
            Dim settings As Object = _localReport.Find("DataSet2")
            If TypeOf settings Is BindingSource Then settings = DirectCast(settings, BindingSource).Current
            If settings IsNot Nothing Then
                For Each name As String In New String() {"rep_header", "name_sherkat"}
                    Dim p = settings.GetType().GetProperty(name)
                    If p IsNot Nothing Then lines.Add(Convert.ToString(p.GetValue(settings, Nothing)))
                Next
            End If
            _header.Text = String.Join(Environment.NewLine, lines)
            _header.Visible = lines.Count > 0

            ' Body: the rows of the report's data source.
            Dim data As Object = _localReport.Find("DataSet1")
            If data IsNot Nothing AndAlso Not (TypeOf data Is IList OrElse TypeOf data Is System.ComponentModel.IListSource) AndAlso TypeOf data Is IEnumerable Then
                Dim list As New BindingSource
                For Each item As Object In DirectCast(data, IEnumerable)
                    list.Add(item)
                Next
                data = list
            End If
            _grid.DataSource = Nothing
            _grid.DataSource = data
        End Sub
    End Class

End Namespace

' The tables of DataSet1 (its row classes are in DataSet1.Designer.vb and DataSet1.KarpoosheAndErjaatRows.Designer.vb) and the
' TableAdapters that the print previews place on their forms. Each preview fills its own DataSet and
' rebinds its BindingSource, so the adapters fill nothing.
Partial Public Class DataSet1

    ''' <summary>
    ''' Initializers of these auto-properties run when the DataSet is constructed, before the rest
    ''' of Sub New, so each table object already exists when the constructor body adds it to Tables.
    ''' </summary>
    Public ReadOnly Property View_karpooshe As New View_karpoosheDataTable
    Public ReadOnly Property eghdamat As New eghdamatDataTable
    Public ReadOnly Property View_erjaat As New View_erjaatDataTable
    Public ReadOnly Property erjaat As New erjaatDataTable
    Public ReadOnly Property group_semat As New group_sematDataTable
    Public ReadOnly Property tbl_users As New tbl_usersDataTable

    Public Sub New()
        ' Tables gets them in this order, so Tables(0) is View_karpooshe and Tables(5) is
        ' tbl_users. Each table sets its own TableName in its constructor, and two tables with the
        ' same name would make AddRange throw DuplicateNameException, so a new table needs a
        ' distinct name.
        Me.Tables.AddRange(New DataTable() {Me.View_karpooshe, Me.eghdamat, Me.View_erjaat, Me.erjaat, Me.group_semat, Me.tbl_users})
    End Sub

    ''' <summary>
    ''' Schema of the letter view: state and kind, subject, sender and receiver with their titles,
    ''' referral date, time and note, the referral giver, and the letter and registry numbers and
    ''' dates. Its rows are created as View_karpoosheRow.
    ''' </summary>
    Public Class View_karpoosheDataTable
        Inherits DataTable

        ''' <summary>
        ''' Each column property adds its column while the table is built, in declaration order, so
        ''' column positions follow the order of these lines and moving a line shifts the index of
        ''' every column after it. Columns.Add throws DuplicateNameException if a name repeats in
        ''' the same table.
        ''' </summary>
        Public ReadOnly Property tbl_karbar_idColumn As DataColumn = Me.Columns.Add("tbl_karbar_id", GetType(Decimal))
        Public ReadOnly Property vaziyatColumn As DataColumn = Me.Columns.Add("vaziyat", GetType(String))
        ''' <summary>
        ''' The id columns are Decimal while ID is Integer. A value set into a row is converted to
        ''' the column type, and one that cannot convert raises ArgumentException.
        ''' </summary>
        Public ReadOnly Property tbl_name_moshakhasat_idColumn As DataColumn = Me.Columns.Add("tbl_name_moshakhasat_id", GetType(Decimal))
        Public ReadOnly Property noe_nameColumn As DataColumn = Me.Columns.Add("noe_name", GetType(String))
        Public ReadOnly Property mozooColumn As DataColumn = Me.Columns.Add("mozoo", GetType(String))
        Public ReadOnly Property ferestandeColumn As DataColumn = Me.Columns.Add("ferestande", GetType(String))
        Public ReadOnly Property ferestande_onvanColumn As DataColumn = Me.Columns.Add("ferestande_onvan", GetType(String))
        Public ReadOnly Property girandeColumn As DataColumn = Me.Columns.Add("girande", GetType(String))
        Public ReadOnly Property girande_onvanColumn As DataColumn = Me.Columns.Add("girande_onvan", GetType(String))
        ''' <summary>
        ''' The date_ and time_ columns are String, so sorting or filtering on them compares text,
        ''' not calendar values.
        ''' </summary>
        Public ReadOnly Property date_erjaColumn As DataColumn = Me.Columns.Add("date_erja", GetType(String))
        Public ReadOnly Property time_erjaColumn As DataColumn = Me.Columns.Add("time_erja", GetType(String))
        Public ReadOnly Property IDColumn As DataColumn = Me.Columns.Add("ID", GetType(Integer))
        Public ReadOnly Property tozihColumn As DataColumn = Me.Columns.Add("tozih", GetType(String))
        Public ReadOnly Property erja_dahandeColumn As DataColumn = Me.Columns.Add("erja_dahande", GetType(String))
        Public ReadOnly Property sh_nameColumn As DataColumn = Me.Columns.Add("sh_name", GetType(String))
        Public ReadOnly Property date_nameColumn As DataColumn = Me.Columns.Add("date_name", GetType(String))
        Public ReadOnly Property sh_dabir_khaneColumn As DataColumn = Me.Columns.Add("sh_dabir_khane", GetType(String))
        Public ReadOnly Property date_dabir_khaneColumn As DataColumn = Me.Columns.Add("date_dabir_khane", GetType(String))

        ''' <summary>
        ''' Tables(name) finds the table by the name set here.
        ''' </summary>
        Public Sub New()
            Me.TableName = "View_karpooshe"
        End Sub

        ''' <summary>
        ''' With this override, every row the table creates, through NewRow or when data is loaded
        ''' into it, is a View_karpoosheRow rather than a plain DataRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New View_karpoosheRow(builder)
        End Function

        ''' <summary>
        ''' Must return the same class that NewRowFromBuilder creates, because the table uses this
        ''' type when it builds arrays of its rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(View_karpoosheRow)
        End Function
    End Class

    ''' <summary>
    ''' Columns for a person's name, family and semat, a letter's subject, number and date, and
    ''' edate, matn_eghdam, moshakhasat_id, file_name and ID. Rows are eghdamatRow.
    ''' </summary>
    Public Class eghdamatDataTable
        Inherits DataTable

        Public ReadOnly Property nameColumn As DataColumn = Me.Columns.Add("name", GetType(String))
        Public ReadOnly Property familyColumn As DataColumn = Me.Columns.Add("family", GetType(String))
        Public ReadOnly Property sematColumn As DataColumn = Me.Columns.Add("semat", GetType(String))
        Public ReadOnly Property mozooColumn As DataColumn = Me.Columns.Add("mozoo", GetType(String))
        Public ReadOnly Property sh_nameColumn As DataColumn = Me.Columns.Add("sh_name", GetType(String))
        Public ReadOnly Property date_nameColumn As DataColumn = Me.Columns.Add("date_name", GetType(String))
        Public ReadOnly Property edateColumn As DataColumn = Me.Columns.Add("edate", GetType(String))
        Public ReadOnly Property matn_eghdamColumn As DataColumn = Me.Columns.Add("matn_eghdam", GetType(String))
        ''' <summary>
        ''' moshakhasat_id is String here, but the id columns of the view tables are Decimal, so
        ''' values compared across tables need converting first.
        ''' </summary>
        Public ReadOnly Property moshakhasat_idColumn As DataColumn = Me.Columns.Add("moshakhasat_id", GetType(String))
        Public ReadOnly Property file_nameColumn As DataColumn = Me.Columns.Add("file_name", GetType(String))
        Public ReadOnly Property IDColumn As DataColumn = Me.Columns.Add("ID", GetType(Integer))

        Public Sub New()
            Me.TableName = "eghdamat"
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New eghdamatRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(eghdamatRow)
        End Function
    End Class

    ''' <summary>
    ''' Columns for a letter's id, the referral date, time, note and state, o_date and o_time, the
    ''' referral giver and receiver, and ID. Rows are View_erjaatRow.
    ''' </summary>
    Public Class View_erjaatDataTable
        Inherits DataTable

        Public ReadOnly Property tbl_name_moshakhasat_idColumn As DataColumn = Me.Columns.Add("tbl_name_moshakhasat_id", GetType(Decimal))
        Public ReadOnly Property date_erjaColumn As DataColumn = Me.Columns.Add("date_erja", GetType(String))
        Public ReadOnly Property time_erjaColumn As DataColumn = Me.Columns.Add("time_erja", GetType(String))
        Public ReadOnly Property tozihColumn As DataColumn = Me.Columns.Add("tozih", GetType(String))
        Public ReadOnly Property vaziyatColumn As DataColumn = Me.Columns.Add("vaziyat", GetType(String))
        Public ReadOnly Property o_dateColumn As DataColumn = Me.Columns.Add("o_date", GetType(String))
        Public ReadOnly Property o_timeColumn As DataColumn = Me.Columns.Add("o_time", GetType(String))
        Public ReadOnly Property erja_dahandeColumn As DataColumn = Me.Columns.Add("erja_dahande", GetType(String))
        Public ReadOnly Property erja_girandeColumn As DataColumn = Me.Columns.Add("erja_girande", GetType(String))
        Public ReadOnly Property IDColumn As DataColumn = Me.Columns.Add("ID", GetType(Integer))

        Public Sub New()
            Me.TableName = "View_erjaat"
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New View_erjaatRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(View_erjaatRow)
        End Function
    End Class

    ''' <summary>
    ''' Twelve of its columns have the same names and String type as in View_karpooshe. It adds
    ''' o_date and has no id, state or kind column. Rows are erjaatRow.
    ''' </summary>
    Public Class erjaatDataTable
        Inherits DataTable

        Public ReadOnly Property mozooColumn As DataColumn = Me.Columns.Add("mozoo", GetType(String))
        Public ReadOnly Property sh_nameColumn As DataColumn = Me.Columns.Add("sh_name", GetType(String))
        Public ReadOnly Property date_nameColumn As DataColumn = Me.Columns.Add("date_name", GetType(String))
        Public ReadOnly Property sh_dabir_khaneColumn As DataColumn = Me.Columns.Add("sh_dabir_khane", GetType(String))
        Public ReadOnly Property date_dabir_khaneColumn As DataColumn = Me.Columns.Add("date_dabir_khane", GetType(String))
        Public ReadOnly Property ferestandeColumn As DataColumn = Me.Columns.Add("ferestande", GetType(String))
        Public ReadOnly Property ferestande_onvanColumn As DataColumn = Me.Columns.Add("ferestande_onvan", GetType(String))
        Public ReadOnly Property girandeColumn As DataColumn = Me.Columns.Add("girande", GetType(String))
        Public ReadOnly Property girande_onvanColumn As DataColumn = Me.Columns.Add("girande_onvan", GetType(String))
        Public ReadOnly Property date_erjaColumn As DataColumn = Me.Columns.Add("date_erja", GetType(String))
        Public ReadOnly Property time_erjaColumn As DataColumn = Me.Columns.Add("time_erja", GetType(String))
        Public ReadOnly Property tozihColumn As DataColumn = Me.Columns.Add("tozih", GetType(String))
        Public ReadOnly Property o_dateColumn As DataColumn = Me.Columns.Add("o_date", GetType(String))

        Public Sub New()
            Me.TableName = "erjaat"
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New erjaatRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(erjaatRow)
        End Function
    End Class

    ' The columns of group_post's select.
    Public Class group_sematDataTable
        Inherits DataTable

        ''' <summary>
        ''' This table has no typed column properties and no row override, so its rows are plain
        ''' DataRow and code reaches these columns only by name or index. A DataAdapter Fill matches
        ''' result columns to table columns by name, so these names must equal the select's column
        ''' names exactly.
        ''' </summary>
        Public Sub New()
            Me.TableName = "group_semat"
            Me.Columns.Add("سمت", GetType(String))
            Me.Columns.Add("نام", GetType(String))
            Me.Columns.Add("family", GetType(String))
            Me.Columns.Add("گروه", GetType(String))
        End Sub
    End Class

    ' The columns of users_print's select.
    Public Class tbl_usersDataTable
        Inherits DataTable

        ''' <summary>
        ''' As with group_semat, rows are plain DataRow and columns are reached by name or index. ID
        ''' is Integer and the other four are String.
        ''' </summary>
        Public Sub New()
            Me.TableName = "tbl_users"
            Me.Columns.Add("ID", GetType(Integer))
            Me.Columns.Add("name", GetType(String))
            Me.Columns.Add("family", GetType(String))
            Me.Columns.Add("semat", GetType(String))
            Me.Columns.Add("pass", GetType(String))
        End Sub
    End Class

End Class

Namespace DataSet1TableAdapters

    ''' <summary>
    ''' Deriving from Component lets the form designer hold these adapters in a form's components.
    ''' They carry no connection or query.
    ''' </summary>
    Public Class View_karpoosheTableAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean
    End Class

    Public Class eghdamatTableAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean
    End Class

    Public Class View_erjaatTableAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean
    End Class

    Public Class group_sematTableAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean
    End Class

    Public Class tbl_usersTableAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean
    End Class

End Namespace

' Code-behind of Theatre/SurgeryFollowUp.aspx: the surgery list, its follow-ups and the page methods of the entry area.
Public Class Theatre_SurgeryFollowUp
    Inherits Page

    ''' <summary>
    ''' The hdnSelected* fields carry the surgery selection in the posted form;
    ''' btnShowFollowup_ServerClick reads its serial number, name and date from them.
    ''' </summary>
    Protected WithEvents DailyVisitEntry As HtmlForm
    Protected WithEvents ScriptManager1 As ScriptManager
    Protected WithEvents UpdateProgress1 As UpdateProgress
    Protected WithEvents rptSurgeryListView As Repeater
    Protected WithEvents spnSurName As HtmlGenericControl
    Protected WithEvents spnSurDate As HtmlGenericControl
    Protected WithEvents divFollowupTblContainer As HtmlGenericControl
    Protected WithEvents txtOrganCategory As HtmlInputText
    Protected WithEvents hdnOrganCatCode As HtmlInputHidden
    Protected WithEvents divControlContainer As HtmlGenericControl
    Protected WithEvents btnShowFollowup As HtmlInputButton
    Protected WithEvents hdnDecimal As HtmlInputHidden
    Protected WithEvents hdnSelectedSrSlNo As HtmlInputHidden
    Protected WithEvents hdnSelectedSurDate As HtmlInputHidden
    Protected WithEvents hdnSelectedFupDate As HtmlInputHidden
    Protected WithEvents hdnSelectedSurgeryName As HtmlInputHidden
    Protected WithEvents hdnSaveMode As HtmlInputHidden
    Protected WithEvents hdnSelectedTfUnId As HtmlInputHidden
    Protected WithEvents hdnSelSurgLstRowNum As HtmlInputHidden

    ''' <summary>
    ''' Works only on the first request. It copies the DecimalPlaces setting, which SaveFollowUp
    ''' also rounds with, into hdnDecimal. It then binds the surgeries of the query-string Pt_No;
    ''' postbacks do not rebind them.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            hdnDecimal.Value = ConfigurationManager.AppSettings("DecimalPlaces")
            ' Newest surgery date first; on the same date the higher SR_SLNO comes first.
            rptSurgeryListView.DataSource = GetTable("SELECT SR_SLNO, SRD_DATE, SRC_DESC, DOC_NAME, ICC_DESC FROM SURGERY_REG WHERE PT_NO = @p0 ORDER BY SRD_DATE DESC, SR_SLNO DESC", Request("Pt_No"))
            rptSurgeryListView.DataBind()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the follow-up table for hdnSelectedSrSlNo as one HTML string. The LEFT JOINs keep a
    ''' follow-up that has no detail rows, and group_concat folds its details into pairs such as
    ''' "Serum Creatinine: 1.4, Blood Urea: 38".
    ''' </summary>
    Protected Sub btnShowFollowup_ServerClick(sender As Object, e As EventArgs) Handles btnShowFollowup.ServerClick
        Dim html As New StringBuilder("<table class=""ListTable""><thead><tr><th>#</th><th>Follow-up Date</th><th>Organ Category</th><th>Values</th></tr></thead><tbody>")
        Dim followUps = GetTable("SELECT F.TF_UNID, F.FUP_DATE, C.OC_DESC, group_concat(P.OP_DESC || ': ' || D.TFD_VALUE, ', ') AS VALS " &
            "FROM SURGERY_FOLLOWUP F JOIN ORGAN_CATEGORY C ON C.OC_CODE = F.OC_CODE " &
            "LEFT JOIN SURGERY_FOLLOWUP_DTL D ON D.TF_UNID = F.TF_UNID LEFT JOIN ORGAN_PARAMETER P ON P.OP_CODE = D.OP_CODE " &
            "WHERE F.SR_SLNO = @p0 GROUP BY F.TF_UNID, F.FUP_DATE, C.OC_DESC ORDER BY F.FUP_DATE DESC, F.TF_UNID DESC", hdnSelectedSrSlNo.Value)
        spnSurName.InnerText = hdnSelectedSurgeryName.Value
        spnSurDate.InnerText = hdnSelectedSurDate.Value
        For i = 0 To followUps.Rows.Count - 1
            Dim row = followUps.Rows(i)
            ' The stored date is printed as invariant dd/MM/yyyy, so 2026-04-01 shows as
            ' 01/04/2026; the same string fills data-fupdate and the date cell.
            Dim fupDate = New GenFunction().GetDateString(CDate(row("FUP_DATE")), "dd/MM/yyyy")
            ' The first cell is the position in the newest-first list (i + 1), not TF_UNID; the
            ' stored category and value texts are HTML-encoded.
            html.AppendFormat("<tr data-tfunid=""{0}"" data-fupdate=""{1}""><td>{2}</td><td>{1}</td><td>{3}</td><td>{4}</td></tr>",
                row("TF_UNID"), fupDate, i + 1, HttpUtility.HtmlEncode(row("OC_DESC")), HttpUtility.HtmlEncode(row("VALS")))
        Next
        If followUps.Rows.Count = 0 Then html.Append("<tr><td colspan=""4"">No follow-up is recorded for this surgery.</td></tr>")
        divFollowupTblContainer.InnerHtml = html.Append("</tbody></table>").ToString()
    End Sub

    ''' <summary>
    ''' The prefix must match the start of OC_DESC, so "Kid" finds Kidney Function but "Function"
    ''' finds nothing.
    ''' </summary>
    <WebMethod()>
    Public Shared Function GetOrganCategory(prefix As String) As Object
        Return ToList(GetTable("SELECT OC_CODE, OC_DESC FROM ORGAN_CATEGORY WHERE OC_DESC LIKE @p0 || '%' ORDER BY OC_DESC", prefix))
    End Function

    ''' <summary>
    ''' Parameters of one category ordered by OP_CODE, e.g. KID gives CREAT then UREA.
    ''' </summary>
    <WebMethod()>
    Public Shared Function GetOrganControls(ocCode As String) As Object
        Return ToList(GetTable("SELECT OP_CODE, OP_DESC FROM ORGAN_PARAMETER WHERE OC_CODE = @p0 ORDER BY OP_CODE", ocCode))
    End Function

    ''' <summary>
    ''' Returns the category row plus a Values list of OP_CODE/TFD_VALUE objects; an unknown tfUnId
    ''' yields no row, so taking item (0) throws.
    ''' </summary>
    <WebMethod()>
    Public Shared Function GetFollowUp(tfUnId As String) As Object
        Dim followUp = ToList(GetTable("SELECT F.OC_CODE, C.OC_DESC FROM SURGERY_FOLLOWUP F JOIN ORGAN_CATEGORY C ON C.OC_CODE = F.OC_CODE WHERE F.TF_UNID = @p0", tfUnId))(0)
        followUp("Values") = ToList(GetTable("SELECT OP_CODE, TFD_VALUE FROM SURGERY_FOLLOWUP_DTL WHERE TF_UNID = @p0", tfUnId))
        Return followUp
    End Function

    ' Saves the follow-up of the day (save mode New) or replaces the category and values of TF_UNID tfUnId (Edit).
    ' Answers its TF_UNID, or the Message why it is refused.
    <WebMethod()>
    Public Shared Function SaveFollowUp(SelData As Dictionary(Of String, Object)) As Object
        ' Every check runs before a connection opens, so a refused request writes nothing.
        Dim places = CInt(ConfigurationManager.AppSettings("DecimalPlaces"))
        Dim values As New Dictionary(Of String, Decimal)
        If String.IsNullOrEmpty(SelData("srSlno")) Then Return New With {.Message = "Select a surgery first."}
        If String.IsNullOrEmpty(SelData("ocCode")) Then Return New With {.Message = "Choose an organ category."}
        For Each value In CType(SelData("values"), Dictionary(Of String, Object))
            ' A blank value gets no detail row, so in Edit mode that parameter is removed.
            If String.IsNullOrEmpty(value.Value) Then Continue For
            Dim number As Decimal
            ' Parsed with the invariant culture, so "." is the decimal point; one unparsable value
            ' refuses the whole save.
            If Not Decimal.TryParse(value.Value, NumberStyles.Number, CultureInfo.InvariantCulture, number) Then
                Return New With {.Message = "'" & value.Value & "' is not a number."}
            End If
            ' Rounded half away from zero: with 2 places, 1.236 becomes 1.24 and 1.225 becomes
            ' 1.23 rather than 1.22.
            values(value.Key) = Math.Round(number, places, MidpointRounding.AwayFromZero)
        Next
        ' An exception before Commit leaves the transaction uncommitted, and disposing it rolls
        ' the writes back.
        Using con = Connect(), transaction = con.BeginTransaction()
            Dim tfUnId = SelData("tfUnId")
            ' Edit keeps the surgery, patient, doctor and date, changes the category and replaces
            ' every detail row.
            If SelData("saveMode") = "Edit" Then
                Execute(con, "UPDATE SURGERY_FOLLOWUP SET OC_CODE = @p0 WHERE TF_UNID = @p1", SelData("ocCode"), tfUnId)
                Execute(con, "DELETE FROM SURGERY_FOLLOWUP_DTL WHERE TF_UNID = @p0", tfUnId)
            Else
                ' New dates the row today as yyyy-MM-dd; ExecuteScalar answers the
                ' last_insert_rowid() SELECT, which becomes the details' TF_UNID.
                tfUnId = Execute(con, "INSERT INTO SURGERY_FOLLOWUP (SR_SLNO, PT_NO, DOC_CODE, FUP_DATE, OC_CODE) VALUES (@p0, @p1, @p2, @p3, @p4); SELECT last_insert_rowid()",
                    SelData("srSlno"), SelData("ptNo"), SelData("doCode"), New GenFunction().GetDateString(Date.Today, "yyyy-MM-dd"), SelData("ocCode"))
            End If
            For Each value In values
                Execute(con, "INSERT INTO SURGERY_FOLLOWUP_DTL (TF_UNID, OP_CODE, TFD_VALUE) VALUES (@p0, @p1, @p2)", tfUnId, value.Key, value.Value)
            Next
            transaction.Commit()
            Return New With {.TfUnId = tfUnId}
        End Using
    End Function

    ''' <summary>
    ''' Each call opens a new connection that the caller must dispose.
    ''' </summary>
    Private Shared Function Connect() As SqliteConnection
        Dim con As New SqliteConnection(ConfigurationManager.ConnectionStrings("Theatre").ConnectionString)
        con.Open()
        Return con
    End Function

    Private Shared Function Command(con As SqliteConnection, sql As String, values() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, con)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Answers the first column of the first row, or Nothing for plain writes, which return no
    ''' rows.
    ''' </summary>
    Private Shared Function Execute(con As SqliteConnection, sql As String, ParamArray values() As Object) As Object
        Using cmd = Command(con, sql, values)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Loads every row before the connection is disposed, so the table stays usable afterwards.
    ''' </summary>
    Private Shared Function GetTable(sql As String, ParamArray values() As Object) As DataTable
        Using con = Connect(), cmd = Command(con, sql, values)
            Dim table As New DataTable()
            table.Load(cmd.ExecuteReader())
            Return table
        End Using
    End Function

    ''' <summary>
    ''' Each row becomes a dictionary keyed by column name, which the page methods return as JSON
    ''' objects.
    ''' </summary>
    Private Shared Function ToList(table As DataTable) As List(Of Dictionary(Of String, Object))
        Return table.Rows.Cast(Of DataRow)().Select(Function(row) table.Columns.Cast(Of DataColumn)().ToDictionary(Function(col) col.ColumnName, Function(col) row(col))).ToList()
    End Function
End Class

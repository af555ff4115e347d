Imports System.Web.UI
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class IP_DiscountVoucherSearch
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Searches receipt records by date range, receipt number, patient number, patient name and a
    ''' dropdown value, always scoped to the session's HoCode. Clicking the search button builds a
    ''' SQL condition string from the filled-in boxes, passes it to getadvsearch and binds the
    ''' returned table to the repeater.
    ''' </summary>
    Dim IPAdmission As New IPAdmissionBLL
    Dim _genFun As New GenFunction
    Dim dt As DataTable
    Dim mhcode As String
    Dim _filter As String

    Private Sub RunScript(ByVal Script As String)
        ' The key joins a timestamp with a random number so each call registers its own script
        ' block; a repeated key would be skipped.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), Date.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtfrom.Attributes.Add("readonly", "readonly")
        txtto.Attributes.Add("readonly", "readonly")
    End Sub

    Protected Sub btnadvsearch_Click(sender As Object, e As EventArgs) Handles btnadvsearch.Click
        mhcode = Convert.ToString(Session("HoCode"))
        _genFun.CheckSession()
        _genFun.RunScript(Me, "setPageNation()", False)
        _genFun.RunScript(Me, "dateload()", False)
        _genFun.RunScript(Me, "setPageNation()", False)
        _genFun.RunScript(Me, "dateload()", False)
        searchdiscount()
    End Sub

    Private Sub searchdiscount()
        Dim filter As String = ""
        Dim datefrom As String = txtfrom.Text
        Dim dateto As String = txtto.Text

        filter = "  IPRECEIPT.IPC_MHCODE='" & Session("HoCode") & "'"

        ' A date condition is added only when both dates are filled in; a single date is ignored.
        If datefrom <> "" And dateto <> "" Then
            ' trunc drops the time of day, so receipts from any time on the end date still match.
            filter = filter & " AND trunc(IPRECEIPT.IRD_DATE) BETWEEN TO_DATE ('" & datefrom.Replace("'", "''") & "', 'dd/mm/yyyy') AND TO_DATE ('" & dateto.Replace("'", "''") & "', 'dd/mm/yyyy') "
        End If

        If txtreceipt.Text <> "" Then
            ' The match is partial: entering 12 finds every receipt number containing 12.
            filter = filter & " and IPRECEIPT.IR_NO like '%" & txtreceipt.Text.Trim.Replace("'", "''") & "%'"
        End If

        If txtpatno.Text <> "" Then
            filter = filter & " and  IPRECEIPT.PT_NO like '%" & txtpatno.Text.Trim.Replace("'", "''") & "%'"
        End If

        If txtname.Text <> "" Then
            ' Both sides are upper-cased, so the name match ignores case.
            filter = filter & " and upper(trim(PATIENT.ptc_ptname)) like '%" & txtname.Text.Trim.ToUpper.Replace("'", "''") & "%'"
        End If

        If drplist.SelectedValue <> "" Then
            ' The value Q, like an empty value, adds no condition.
            If drplist.SelectedValue <> "Q" Then
                filter = filter & " and DMC_CACR  = '" & drplist.SelectedValue.Trim.Replace("'", "''") & "'"

            End If
        End If

        ' An empty result is still bound, which clears rows from an earlier search.
        dt = IPAdmission.getadvsearch(filter)
        If dt.Rows.Count > 0 Then
            rptdiscount.DataSource = dt
            rptdiscount.DataBind()
        Else
            rptdiscount.DataSource = dt
            rptdiscount.DataBind()
        End If
        RunScript("dateload();")
    End Sub

End Class

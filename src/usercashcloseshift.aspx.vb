Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.UI

Public Class Collection_UserCashCloseShift
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Shared helper instance used for session checks, date parsing and exception logging across
    ''' every handler on this page.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Runs the session check on every request. On the first load it fills the date, user name and
    ''' user code from session and lets only one specific user name edit the user field. It then
    ''' looks for an open shift for that user and, if one exists, blocks opening another.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objColl As New CollectionBLL
        _genFun.CheckSession()
        If Not IsPostBack Then
            txtFDate.Value = objColl.GetSysdate
            txtUserName.Value = Session("UserName")
            hidUserName.Value = Session("UserCode")
            If Session("UserName") = "NORTENIX" Then
                txtUserName.Disabled = False
            Else
                txtUserName.Disabled = True
            End If
            Dim dt_Table As DataTable
            lblMSg.Visible = False
            dt_Table = objColl.Get_UserCashCloseShift(hidUserName.Value)
            ' The filter ucc_status='O' selects rows with an open shift. With no table, no rows or
            ' no open row, the page stays ready to open a shift.
            If dt_Table IsNot Nothing AndAlso dt_Table.Rows.Count > 0 AndAlso dt_Table.Select("ucc_status='O'").Length > 0 Then
                Dim dr_Array() As DataRow = dt_Table.Select("ucc_status='O'")
                If dr_Array.Length > 0 Then
                    btnProcess.Enabled = False
                    lblMSg.Visible = True
                    ' A DBNull start date becomes an empty string, so the comparison below treats
                    ' it as a shift from another day.
                    Dim OpenDate As String = IIf(IsDBNull(dr_Array(0)("StartDate")), "", dr_Array(0)("StartDate"))
                    ' Today is formatted as dd/MM/yyyy and compared as text with StartDate. A
                    ' match means the open shift began today; any other value means an earlier
                    ' shift was never cash-closed.
                    If Format(System.DateTime.Now(), "dd/MM/yyyy") = OpenDate Then
                        lblMSg.InnerText = "Shift Already Opened."
                        RunScript("ShowError('Warning','Shift Already Opened.');", True)
                    Else
                        lblMSg.InnerText = "Cash Close Not Done On " & OpenDate
                        RunScript("ShowError('Warning','Cash Close Not Done On " & OpenDate & "');", True)
                    End If
                End If
            End If
        ElseIf Session("UserName") <> "NORTENIX" Then
            hidUserName.Value = Session("UserCode")
        End If
    End Sub

    Private Sub ShowMessage(ByVal sMessage As String, Optional bAutoHide As Boolean = True)
        Dim sContent = ""
        If sMessage = "" Then
            sContent = "$('#divMessage').html('').hide();"
        Else
            ' The message is placed inside a single-quoted script string as given. When bAutoHide
            ' is true, it fades out after six seconds.
            sContent = "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"
            If bAutoHide Then
                sContent = sContent + "$('#divMessage').delay(6000).fadeOut('slow');"
            End If
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, Date.Now.ToString("yyyyMMddHHmmss") & Rnd(500), sContent, True)
    End Sub

    Protected Sub btnSearch_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.ServerClick
        loadPreviousShift()
    End Sub
    ''' <summary>
    ''' Loads the chosen user's past cash-close records and binds them to the grid. The Days query
    ''' value is passed through as given.
    ''' </summary>
    Public Sub loadPreviousShift()
        Dim objColl As New CollectionBLL
        Dim dt_Table As DataTable
        Try
            ' Both the hidden code and the visible name must be non-blank; otherwise a warning is
            ' shown and nothing loads.
            If hidUserName.Value.Trim = "" Or txtUserName.Value.Trim = "" Then
                RunScript("ShowError('Warning','Please Choose The User.');")
                Exit Sub
            End If

            lbltitle.Text = "Previous Cash Close Shifts of " & txtUserName.Value

            dt_Table = objColl.GetUserCashCloseBills(hidUserName.Value, Request.QueryString("Days"))

            If dt_Table IsNot Nothing AndAlso dt_Table.Rows.Count > 0 Then
                ' Inserts a serial-number column at position 0 and numbers the rows from 1. For
                ' example, three rows get 1, 2 and 3. Numbering is per load, so it restarts on
                ' each rebind.
                dt_Table.Columns.Add("Slno").SetOrdinal(0)
                For k As Integer = 0 To dt_Table.Rows.Count - 1
                    dt_Table.Rows(k)(0) = k + 1
                Next
                grdList.DataSource = dt_Table
                grdList.DataBind()
                divFooterTools.Visible = True
            Else
                ' With no data, the grid is cleared and the footer hidden, so rows from an earlier
                ' search are not left showing.
                divFooterTools.Visible = False
                grdList.DataSource = Nothing
                grdList.DataBind()
                txtFDate.Focus()
                RunScript("ShowError('Warning','No Data found');")
                Exit Sub
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Load.');")
        End Try
    End Sub
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            ' Wraps the script in a jQuery ready handler so it runs only after the page DOM is
            ' available.
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' ScriptManager ignores a second block with the same key. The timestamp-plus-random key
        ' lets several scripts register in one request.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, Date.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Restores the same defaults as the first load and empties the grid. It does not redo the
    ''' open-shift check.
    ''' </summary>
    Protected Sub btn_clear_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_clear.ServerClick
        Dim objColl As New CollectionBLL
        txtFDate.Value = objColl.GetSysdate
        txtUserName.Value = Session("UserName")
        hidUserName.Value = Session("UserCode")
        If Session("UserName") = "NORTENIX" Then
            txtUserName.Disabled = False
        Else
            txtUserName.Disabled = True
        End If
        grdList.DataSource = Nothing
        grdList.DataBind()

    End Sub

    ''' <summary>
    ''' The grid keeps no data across postbacks, so changing pages reloads the records from the
    ''' business layer before binding the new page.
    ''' </summary>
    Protected Sub grdList_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdList.PageIndexChanging
        grdList.PageIndex = e.NewPageIndex
        loadPreviousShift()
    End Sub


    Protected Sub grdList_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles grdList.RowDataBound
        If e.Row.RowType = System.Web.UI.WebControls.DataControlRowType.Pager Then Exit Sub
        ' The seventh cell holds the status text. "Open" and "Close" are wrapped in styled spans;
        ' any other value is left as it is.
        If e.Row.Cells(6).Text = "Open" Then
            e.Row.Cells(6).Text = "<span class='Openspan'>Open</span>"
        ElseIf e.Row.Cells(6).Text = "Close" Then
            e.Row.Cells(6).Text = "<span class='Closespan'>Close</span>"
        End If
    End Sub

    Protected Sub grdList_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs) Handles grdList.SelectedIndexChanging
    End Sub

    ''' <summary>
    ''' Opens a new shift for the selected user after three checks: a user is chosen, the date
    ''' parses in the given format, and the user has no open shift.
    ''' </summary>
    Protected Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim objColl As New CollectionBLL
        Dim dt_Table As DataTable
        Dim Date_ As Date = Nothing
        Dim objDtls As New UserCashCloseShift
        Try
            If hidUserName.Value.Trim = "" Or txtUserName.Value.Trim = "" Then
                RunScript("ShowError('Warning','Please Choose The User.');")
                Exit Sub
            End If
            Dim FDate As String = txtFDate.Value
            If Not _genFun.ConvertToDate(FDate, Date_, "dd/MM/yyyy hh:mm:ss tt") Then
                RunScript("ShowError('Error','Invalid Date');")
                Exit Sub
            End If
            dt_Table = objColl.Get_UserCashCloseShift(hidUserName.Value)
            ' With no existing rows, this branch does nothing and control falls through to open
            ' the first shift.
            If dt_Table Is Nothing OrElse dt_Table.Rows.Count <= 0 Then

            ElseIf dt_Table.Select("ucc_status='O'").Length > 0 Then
                Dim dr_Array() As DataRow = dt_Table.Select("ucc_status='O'")
                If dr_Array.Length > 0 Then
                    Dim OpenDate As String = IIf(IsDBNull(dr_Array(0)("StartDate")), "", dr_Array(0)("StartDate"))
                    btnProcess.Enabled = False
                    lblMSg.Visible = True
                    If Format(System.DateTime.Now(), "dd/MM/yyyy") = OpenDate Then
                        lblMSg.InnerText = "Shift Already Opened."
                        RunScript("ShowError('Error','Shift Already Opened.');", True)
                    Else
                        lblMSg.InnerText = "Cash Close Not Done On " & OpenDate
                        RunScript("ShowError('Error','Cash Close Not Done On " & OpenDate & "');", True)
                    End If
                    ' Both exits stop the save whenever any open row exists, mirroring the warning
                    ' shown on first load.
                    Exit Sub
                End If
                Exit Sub
            End If
            ' The record gets the session's HoCode, status "O", the validated date as start date,
            ' and the selected user code.
            objDtls.CashClose_mh_code = Session("HoCode")
            objDtls.CashClose_ucc_status = "O"
            objDtls.CashClose_ucd_stdate = Date_
            objDtls.CashClose_us_code = hidUserName.Value
            ' The button is disabled before the save, so it stays disabled whether the open call
            ' returns true or false.
            btnProcess.Enabled = False
            If objColl.UserCashCloseShift_Open(objDtls, "O") Then
                RunScript("ShowError('Info','Shift Opened.');", True)
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Save.');", True)
        End Try
    End Sub
End Class

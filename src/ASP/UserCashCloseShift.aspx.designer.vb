Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Public Class collection_usercashcloseshift_aspx
    Inherits Global.Collection_UserCashCloseShift

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Collection/UserCashCloseShift.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/Collection/UserCashCloseShift.aspx"
            dependencies(1) = "~/Collection/UserCashCloseShift.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlTitle() As HtmlTitle
        Dim titleControl As New HtmlTitle()
        Dim parser As IParserAccessor = titleControl
        parser.AddParsedSubObject(New LiteralControl("User CashClose Shift Allocation"))
        Return titleControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFaviconLink() As HtmlLink
        Dim link As New HtmlLink()
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        link.Href = "../Img/favicon.ico"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlEmrStyleLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRStyle.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNsStyleLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/NSStyle.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPatientRecordLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/EMRPatientRecord.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlJqueryUiLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlEmrStyleLink2() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/EMRStyle.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlStyleFormsLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/StyleForms.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlEmrStyleLink3() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/EMRStyle.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim head As New HtmlHead("head")
        Head1 = head
        head.ID = "Head1"
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(__BuildControlTitle())
        parser.AddParsedSubObject(__BuildControlFaviconLink())
        parser.AddParsedSubObject(__BuildControlEmrStyleLink())
        parser.AddParsedSubObject(__BuildControlNsStyleLink())
        parser.AddParsedSubObject(__BuildControlPatientRecordLink())
        parser.AddParsedSubObject(__BuildControlJqueryUiLink())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 602, True))
        parser.AddParsedSubObject(__BuildControlEmrStyleLink2())
        parser.AddParsedSubObject(__BuildControlStyleFormsLink())
        parser.AddParsedSubObject(__BuildControlEmrStyleLink3())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(602, 15024, True))
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCallingPageDivs() As HtmlGenericControl
        Dim frame As New HtmlGenericControl("iframe")
        CallingPageDivs = frame
        frame.ID = "CallingPageDivs"
        frame.ClientIDMode = ClientIDMode.Static
        DirectCast(frame, IAttributeAccessor).SetAttribute("style", "display: none;" & vbCrLf & "            width: 700px; height: 700px;")
        Return frame
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlLoadMessageTemplate(container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divLoadStatus"">" & vbCrLf & "                        Processing.. Please Wait...</div>" & vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim progress As New UpdateProgress()
        divLoadMessage = progress
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlLoadMessageTemplate))
        progress.ID = "divLoadMessage"
        Return progress
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan1() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Span1 = span
        span.ID = "Span1"
        DirectCast(span, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(span, IAttributeAccessor).SetAttribute("style", "cursor: default;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("Date"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFDate() As HtmlInputText
        Dim input As New HtmlInputText()
        txtFDate = input
        input.ID = "txtFDate"
        input.Name = "txtFDate"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 150px; margin-left: 5px;")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(input, IAttributeAccessor).SetAttribute("tabindex", "1")
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan3() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Span3 = span
        span.ID = "Span3"
        DirectCast(span, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(span, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 23px;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            User Name"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtUserName() As HtmlInputText
        Dim input As New HtmlInputText()
        txtUserName = input
        input.ID = "txtUserName"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "color: Navy;")
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "User Name")
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.Disabled = True
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidUserName() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidUserName = hidden
        hidden.ID = "hidUserName"
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnBanner() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnBanner = hidden
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnBanner"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnFDate() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnFDate = hidden
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnFDate"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnTDate() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnTDate = hidden
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnTDate"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnType() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnType = hidden
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnType"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnPtNo() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnPtNo = hidden
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnPtNo"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnProcess() As Button
        Dim processButton As New Button()
        btnProcess = processButton
        processButton.ApplyStyleSheetSkin(Me)
        processButton.ID = "btnProcess"
        DirectCast(processButton, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(processButton, IAttributeAccessor).SetAttribute("style", "margin-top: 5px;" & vbCrLf & "                                        width: 75px; margin-left: 2px; float: left;")
        processButton.Text = "Open"
        Return processButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As HtmlButton
        Dim searchButton As New HtmlButton()
        btnSearch = searchButton
        searchButton.ID = "btnSearch"
        DirectCast(searchButton, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(searchButton, IAttributeAccessor).SetAttribute("style", "margin-top: 5px; width: 100px;" & vbCrLf & "                                        margin-left: 2px; float: left;")
        DirectCast(searchButton, IAttributeAccessor).SetAttribute("type", "button")
        Dim parser As IParserAccessor = searchButton
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Previous Shifts" & vbCrLf & "                                    "))
        Return searchButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtn_clear() As HtmlButton
        Dim clearButton As New HtmlButton()
        btn_clear = clearButton
        clearButton.ID = "btn_clear"
        DirectCast(clearButton, IAttributeAccessor).SetAttribute("accesskey", "c")
        DirectCast(clearButton, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(clearButton, IAttributeAccessor).SetAttribute("style", "margin-top: 5px; width: 100px;" & vbCrLf & "                                        margin-left: 2px;  float: left;")
        DirectCast(clearButton, IAttributeAccessor).SetAttribute("type", "button")
        Dim parser As IParserAccessor = clearButton
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Clear[Alt+C]" & vbCrLf & "                                    "))
        Return clearButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblMSg() As HtmlGenericControl
        Dim message As New HtmlGenericControl("span")
        lblMSg = message
        message.ID = "lblMSg"
        DirectCast(message, IAttributeAccessor).SetAttribute("class", "DocSelTitle")
        message.Visible = False
        DirectCast(message, IAttributeAccessor).SetAttribute("style", " margin-left:2px; margin-top:-1%; width:29%; background-color:rgb(180,180,180);")
        Dim parser As IParserAccessor = message
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Shift Already Opened."))
        Return message
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlAppSearch() As HtmlGenericControl
        Dim searchDiv As New HtmlGenericControl("div")
        AppSearch = searchDiv
        searchDiv.TemplateControl = Me
        searchDiv.ID = "AppSearch"
        DirectCast(searchDiv, IAttributeAccessor).SetAttribute("style", "margin-top: 0px; background-color: rgba(195, 189, 189, 0.52);")
        Dim parser As IParserAccessor = searchDiv
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table style=""width: 100%;"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlSpan1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControltxtFDate())
        parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp; "))
        parser.AddParsedSubObject(__BuildControlSpan3())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControltxtUserName())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlhidUserName())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlhdnBanner())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlhdnFDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlhdnTDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlhdnType())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlhdnPtNo())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td width=""5%"">" & vbCrLf & "                                   " & vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlbtnProcess())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td width=""40%"">" & vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlbtnSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;" & vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlbtn_clear())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15626, 367, True))
        parser.AddParsedSubObject(__BuildControllblMSg())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15993, 465, True))
        Return searchDiv
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbltitle() As Label
        Dim titleLabel As New Label()
        lbltitle = titleLabel
        titleLabel.ApplyStyleSheetSkin(Me)
        titleLabel.ID = "lbltitle"
        titleLabel.CssClass = "lbltitle"
        Return titleLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivFooterTools() As HtmlGenericControl
        Dim footer As New HtmlGenericControl("div")
        divFooterTools = footer
        footer.ID = "divFooterTools"
        DirectCast(footer, IAttributeAccessor).SetAttribute("class", "LGBorder LGShadow")
        DirectCast(footer, IAttributeAccessor).SetAttribute("style", "position: fixed; bottom: -4px;" & vbCrLf & "                left: -23px; background-color: #f1f1f1; height:26px; width: 100%; padding: 10px; text-align: right;")
        Dim parser As IParserAccessor = footer
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                        "))
        parser.AddParsedSubObject(__BuildControllbltitle())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return footer
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlGridRowStyle(style As TableItemStyle)
        style.Height = New Unit(30.0, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlGridAlternatingRowStyle(style As TableItemStyle)
        style.Height = New Unit(30.0, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlGridHeaderStyle(style As TableItemStyle)
        style.Height = New Unit(30.0, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlGridPagerSettings(settings As PagerSettings)
        settings.Mode = PagerButtons.NumericFirstLast
        settings.FirstPageText = "First"
        settings.NextPageText = "Next"
        settings.PreviousPageText = "Prev."
        settings.LastPageText = "Last"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlGridPagerStyle(style As TableItemStyle)
        style.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlSlnoHeaderStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "HDRLEFT"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlSlnoItemStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "PInfoTd usName"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlSlnoColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "Slno"
        field.HeaderText = "Sl No."
        __BuildControlSlnoHeaderStyle(field.HeaderStyle)
        __BuildControlSlnoItemStyle(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlStartDateHeaderStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "HDRLEFT"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlStartDateItemStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "PInfoTd usName"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlStartDateColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "STDATE"
        field.HeaderText = "Shift Opened Date"
        __BuildControlStartDateHeaderStyle(field.HeaderStyle)
        __BuildControlStartDateItemStyle(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlEndDateHeaderStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "HDRLEFT"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlEndDateItemStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "PInfoTd usName"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlEndDateColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "EDDATE"
        field.HeaderText = "Shift Closed Date"
        __BuildControlEndDateHeaderStyle(field.HeaderStyle)
        __BuildControlEndDateItemStyle(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlCashCloseDateHeaderStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "HDRLEFT"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlCashCloseDateItemStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "PInfoTd usName"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlCashCloseDateColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "dDate"
        field.HeaderText = "Cash Close Date"
        __BuildControlCashCloseDateHeaderStyle(field.HeaderStyle)
        __BuildControlCashCloseDateItemStyle(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlAmountHeaderStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Right
        style.CssClass = "HDRRIGHT"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlAmountItemStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Right
        style.CssClass = "PInfoTd usName"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlAmountColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "Amount"
        field.HeaderText = "Billed Amount"
        field.DataFormatString = "{0:n}"
        __BuildControlAmountHeaderStyle(field.HeaderStyle)
        __BuildControlAmountItemStyle(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlCashCloseAmountHeaderStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Right
        style.CssClass = "HDRRIGHT"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlCashCloseAmountItemStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Right
        style.CssClass = "PInfoTd usName"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlCashCloseAmountColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "CashCloseAmt"
        field.HeaderText = "Cash Close Amount"
        field.DataFormatString = "{0:n}"
        __BuildControlCashCloseAmountHeaderStyle(field.HeaderStyle)
        __BuildControlCashCloseAmountItemStyle(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlStatusHeaderStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "HDRLEFT"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlStatusItemStyle(style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
        style.CssClass = "PInfoTd usName"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlStatusColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "UCC_STATUS"
        field.HeaderText = "Shift Status"
        __BuildControlStatusHeaderStyle(field.HeaderStyle)
        __BuildControlStatusItemStyle(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlGridColumns(columns As DataControlFieldCollection)
        columns.Add(__BuildControlSlnoColumn())
        columns.Add(__BuildControlStartDateColumn())
        columns.Add(__BuildControlEndDateColumn())
        columns.Add(__BuildControlCashCloseDateColumn())
        columns.Add(__BuildControlAmountColumn())
        columns.Add(__BuildControlCashCloseAmountColumn())
        columns.Add(__BuildControlStatusColumn())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdList() As GridView
        Dim grid As New GridView()
        grdList = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdList"
        grid.CssClass = "CommonTable dataTable "
        grid.BorderStyle = BorderStyle.None
        grid.CellSpacing = 0
        grid.CellPadding = 0
        grid.AllowPaging = True
        grid.AutoGenerateColumns = False
        grid.PageSize = 15
        grid.GridLines = GridLines.None
        grid.Width = New Unit(100.0, UnitType.Percentage)
        grid.Visible = True
        __BuildControlGridRowStyle(grid.RowStyle)
        __BuildControlGridAlternatingRowStyle(grid.AlternatingRowStyle)
        __BuildControlGridHeaderStyle(grid.HeaderStyle)
        __BuildControlGridPagerSettings(grid.PagerSettings)
        __BuildControlGridPagerStyle(grid.PagerStyle)
        __BuildControlGridColumns(grid.Columns)
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivPatientGrid() As HtmlGenericControl
        Dim gridDiv As New HtmlGenericControl("div")
        divPatientGrid = gridDiv
        gridDiv.TemplateControl = Me
        gridDiv.ID = "divPatientGrid"
        DirectCast(gridDiv, IAttributeAccessor).SetAttribute("style", "overflow: auto; width: 100%; height: AUTO; padding: 15px 0px 0px 0px;" & vbCrLf & "                        background-position: center;  background-repeat: no-repeat;")
        Dim parser As IParserAccessor = gridDiv
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16458, 279, True))
        parser.AddParsedSubObject(__BuildControldivFooterTools())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        parser.AddParsedSubObject(__BuildControlgrdList())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                    "))
        Return gridDiv
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlUpdatePanelTemplate(container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(__BuildControlAppSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(__BuildControldivPatientGrid())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel2 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlUpdatePanelTemplate))
        panel.ID = "UpdatePanel2"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim pageForm As New HtmlForm()
        form1 = pageForm
        pageForm.ID = "form1"
        Dim parser As IParserAccessor = pageForm
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(__BuildControlScriptManager1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    <div id=""PGBorder"">" & vbCrLf & "        "))
        parser.AddParsedSubObject(__BuildControlCallingPageDivs())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16737, 369, True))
        parser.AddParsedSubObject(__BuildControldivLoadMessage())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17106, 635, True))
        parser.AddParsedSubObject(__BuildControlUpdatePanel2())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "                    </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Return pageForm
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(container As collection_usercashcloseshift_aspx)
        InitializeCulture()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        parser.AddParsedSubObject(__BuildControlHead1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    <div id=""divLoadStatus1"" class=""divLoadStatus"" style=""display: none; top: 10px"">" & vbCrLf & "        Refreshing....</div>" & vbCrLf & "    "))
        parser.AddParsedSubObject(__BuildControlform1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1547627379
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

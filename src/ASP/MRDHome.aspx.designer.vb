Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.Caching
Imports System.Web.SessionState
Imports System.Web.Security
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls

Namespace ASP
    Public Class mrd_mrdhome_aspx
        Inherits Global.MRD_MRDHome

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/MRD/MRDHome.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(7) As String
                dependencies(0) = "~/MRD/MRDHome.aspx"
                dependencies(1) = "~/MRD/MRDMaster.master"
                dependencies(2) = "~/MRD/MRDMaster.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/MRD/MRDHome.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 0, 14846, True)
            __w.Write(Session("UserCode"))
            __w.Write("';" & vbCrLf & vbCrLf & "                var MHCode = '")
            __w.Write(Session("HoCode"))
            Me.WriteUTF8ResourceString(__w, 14846, 3086, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("PRSERVICE")))
            Me.WriteUTF8ResourceString(__w, 17932, 7599, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnModule() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctl As New HtmlInputHidden()
            hdnModule = ctl
            ctl.TemplateControl = Me
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctl.ID = "hdnModule"
            ctl.Value = "DD"
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlOptOP() As HtmlInputRadioButton
            Dim result As HtmlInputRadioButton
            Dim ctl As New HtmlInputRadioButton()
            OptOP = ctl
            ctl.TemplateControl = Me
            CType(ctl, IAttributeAccessor).SetAttribute("type", "radio")
            ctl.ID = "OptOP"
            ctl.Name = "OptOP"
            ctl.Checked = True
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlOptIP() As HtmlInputRadioButton
            Dim result As HtmlInputRadioButton
            Dim ctl As New HtmlInputRadioButton()
            OptIP = ctl
            ctl.TemplateControl = Me
            CType(ctl, IAttributeAccessor).SetAttribute("type", "radio")
            ctl.ID = "OptIP"
            ctl.Name = "OptOP"
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim result As ListItem
            Dim item As New ListItem()
            item.Value = "S"
            item.Text = "Start With"
            result = item
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim result As ListItem
            Dim item As New ListItem()
            item.Value = "C"
            item.Text = "Contains"
            result = item
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim result As ListItem
            Dim item As New ListItem()
            item.Value = "E"
            item.Text = "Exact"
            result = item
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlselFilterCrit() As HtmlSelect
            Dim result As HtmlSelect
            Dim ctl As New HtmlSelect()
            selFilterCrit = ctl
            ctl.ID = "selFilterCrit"
            CType(ctl, IAttributeAccessor).SetAttribute("style", "position: absolute; margin-top: -35px;" & vbCrLf & "                                left: 145px; display: none;")
            Dim startWithItem As ListItem = __BuildControl__control3()
            Dim containsItem As ListItem
            Dim exactItem As ListItem
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(startWithItem)
            containsItem = __BuildControl__control4()
            parser.AddParsedSubObject(containsItem)
            exactItem = __BuildControl__control5()
            parser.AddParsedSubObject(exactItem)
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchPatientID() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtSearchPatientID = ctl
            ctl.Name = "txtPatientID"
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtSearchPatientID"
            CType(ctl, IAttributeAccessor).SetAttribute("onkeypress", "return ValidAlphabet(event);")
            CType(ctl, IAttributeAccessor).SetAttribute("pasteable", "")
            ctl.MaxLength = 10
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "PatientID")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 25%")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchFullName() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtSearchFullName = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtSearchFullName"
            CType(ctl, IAttributeAccessor).SetAttribute("onkeypress", "return ValidAlphabet(event);")
            ctl.MaxLength = 40
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Patient Name")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 25%;" & vbCrLf & "                                margin-top: 3px;")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchMobile() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtSearchMobile = ctl
            ctl.Name = "txtSearchMobile"
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtSearchMobile"
            CType(ctl, IAttributeAccessor).SetAttribute("onkeypress", "return numPlusOnly(event);")
            ctl.MaxLength = 25
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Mobile")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 25%")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDoctor() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtDoctor = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtDoctor"
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Doctor")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText clsDictList ")
            ctl.MaxLength = 30
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 25%; margin-top: 3px; text-transform: uppercase;" & vbCrLf & "                                display: none")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchGender() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtSearchGender = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtSearchGender"
            CType(ctl, IAttributeAccessor).SetAttribute("onkeypress", "return ValidAlphabet(event);")
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "M/F/T/O")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            ctl.MaxLength = 1
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 6%; margin-top: 3px;" & vbCrLf & "                                text-transform: uppercase;")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchDOB() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtSearchDOB = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtSearchDOB"
            ctl.MaxLength = 10
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "DOB [dd/mm/yyyy]")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 25%; margin-top: 3px;")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchEmail() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtSearchEmail = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtSearchEmail"
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Email")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            ctl.MaxLength = 70
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 25%; margin-top: 3px;")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchNationality() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtSearchNationality = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtSearchNationality"
            CType(ctl, IAttributeAccessor).SetAttribute("onkeypress", "return alphabetOnly(event);")
            ctl.MaxLength = 20
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "Nationality")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 25%;" & vbCrLf & "                                margin-top: 3px;")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMRDNo() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctl As New HtmlInputText()
            txtMRDNo = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtMRDNo"
            CType(ctl, IAttributeAccessor).SetAttribute("onkeypress", "return ValidAlphabet(event);")
            CType(ctl, IAttributeAccessor).SetAttribute("pasteable", "")
            ctl.MaxLength = 20
            CType(ctl, IAttributeAccessor).SetAttribute("placeholder", "MRD Serial #")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 10%;" & vbCrLf & "                                margin-top: 3px;")
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As HtmlButton
            Dim result As HtmlButton
            Dim ctl As New HtmlButton()
            btnSearch = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "submit")
            ctl.ID = "btnSearch"
            CType(ctl, IAttributeAccessor).SetAttribute("accesskey", "R")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "margin-top: 10px;" & vbCrLf & "                                width: 100px;height:30px; margin-left: 15px;float: left;")
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          Search[Alt+R]"))
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As HtmlButton
            Dim result As HtmlButton
            Dim ctl As New HtmlButton()
            btnClear = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "button")
            ctl.ID = "btnClear"
            CType(ctl, IAttributeAccessor).SetAttribute("accesskey", "C")
            CType(ctl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctl, IAttributeAccessor).SetAttribute("style", "margin-top:10px;" & vbCrLf & "                                width: 100px;height:30px; margin-left: 15px; font-size: 12px;float: left;")
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Clear[Alt+C]"))
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAppSearch() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctl As New HtmlGenericControl("div")
            AppSearch = ctl
            ctl.TemplateControl = Me
            ctl.ID = "AppSearch"
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width:100%;box-sizing:border-box;")
            Dim filterSelect As HtmlSelect
            Dim mrdNoText As HtmlInputText
            Dim searchButton, clearButton As HtmlButton
            Dim patientIdText, fullNameText, mobileText, doctorText, genderText, dobText, emailText, nationalityText As HtmlInputText
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                        <div style=""width: 75%;"">" & vbCrLf & "                            "))
            filterSelect = __BuildControlselFilterCrit()
            parser.AddParsedSubObject(filterSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            patientIdText = __BuildControltxtSearchPatientID()
            parser.AddParsedSubObject(patientIdText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            fullNameText = __BuildControltxtSearchFullName()
            parser.AddParsedSubObject(fullNameText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            mobileText = __BuildControltxtSearchMobile()
            parser.AddParsedSubObject(mobileText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            doctorText = __BuildControltxtDoctor()
            parser.AddParsedSubObject(doctorText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            genderText = __BuildControltxtSearchGender()
            parser.AddParsedSubObject(genderText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            dobText = __BuildControltxtSearchDOB()
            parser.AddParsedSubObject(dobText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            emailText = __BuildControltxtSearchEmail()
            parser.AddParsedSubObject(emailText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            nationalityText = __BuildControltxtSearchNationality()
            parser.AddParsedSubObject(nationalityText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            mrdNoText = __BuildControltxtMRDNo()
            parser.AddParsedSubObject(mrdNoText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25531, 330, True))
            searchButton = __BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            clearButton = __BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        " & vbCrLf & "                    "))
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div class=""divLoadStatus"">" & vbCrLf & "                                Processing.. Please Wait...</div>" & vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim result As UpdateProgress
            Dim ctl As New UpdateProgress()
            divLoadMessage = ctl
            ctl.TemplateControl = Me
            ctl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6))
            ctl.ID = "divLoadMessage"
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = ""
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = ""
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = ""
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As PagerSettings)
            __ctrl.Mode = PagerButtons.NumericFirstLast
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "PtNo"
            field.HeaderText = "Patient ID"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control14(field.HeaderStyle)
            __BuildControl__control15(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "PTC_MRDSERNO"
            field.HeaderText = "MRD No"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control17(field.HeaderStyle)
            __BuildControl__control18(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                <img id=""imgPatient"" class=""PLink"" style=""width: 20px;"" src='")
            literal.SetStaticString(1, "'" & vbCrLf & "                                                    data-ptno='")
            literal.SetStaticString(2, "'  />" & vbCrLf & "                                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control21
            result = literal
            Return result
        End Function

        Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(IIf(Me.Eval("PTPHOTO").ToString() = "", "../Img/nophoto.png", Me.Eval("Photo") & Me.Eval("PTPHOTO")), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(Me.Eval("PtNo"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Label
            Dim result As Label
            Dim nameLabel As New Label()
            nameLabel.TemplateControl = Me
            nameLabel.ApplyStyleSheetSkin(Me)
            nameLabel.ID = "lblPatientName"
            CType(nameLabel, IAttributeAccessor).SetAttribute("class", "spnPatientName")
            AddHandler nameLabel.DataBinding, AddressOf __DataBinding__control22
            result = nameLabel
            Return result
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim nameLabel As Label = CType(sender, Label)
            container = CType(nameLabel.BindingContainer, IDataItemContainer)
            nameLabel.Text = Convert.ToString(Me.Eval("Salutation").ToString() + " " & Me.Eval("PtFullName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As Control)
            Dim photoLiteral As DataBoundLiteralControl = __BuildControl__control21()
            Dim nameLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(photoLiteral)
            nameLabel = __BuildControl__control22()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As TemplateField
            Dim result As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control20), Nothing)
            field.HeaderText = "Patient Name"
            __BuildControl__control23(field.HeaderStyle)
            __BuildControl__control24(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "PtGender"
            field.HeaderText = "Gender"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control26(field.HeaderStyle)
            __BuildControl__control27(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "PtAge"
            field.HeaderText = "Age"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control29(field.HeaderStyle)
            __BuildControl__control30(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "PtMobile"
            field.HeaderText = "Mobile No"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control32(field.HeaderStyle)
            __BuildControl__control33(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "PtEmail"
            field.HeaderText = "Email"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control35(field.HeaderStyle)
            __BuildControl__control36(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "PtNationality"
            field.HeaderText = "Nationality"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control38(field.HeaderStyle)
            __BuildControl__control39(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                <img id=""imgs"" class=""ssMenuDet"" style=""width: 20px;"" src=""../img/MenuSelector.png""" & vbCrLf & "                                                    title=""Select Menu"" data-ptno='")
            literal.SetStaticString(1, "' />" & vbCrLf & "                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control42
            result = literal
            Return result
        End Function

        Public Sub __DataBind__control42(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(Me.Eval("PtNo"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control41(ByVal __ctrl As Control)
            Dim menuLiteral As DataBoundLiteralControl = __BuildControl__control42()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(menuLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control44(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "ssMenu"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As TemplateField
            Dim result As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control41), Nothing)
            field.HeaderText = ""
            field.Visible = False
            __BuildControl__control43(field.HeaderStyle)
            __BuildControl__control44(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control47(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "Vsc_Slno"
            field.HeaderText = ""
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.Visible = False
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control46(field.HeaderStyle)
            __BuildControl__control47(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As BoundField
            Dim result As BoundField
            Dim field As New BoundField()
            field.DataField = "ptc_ipnumber"
            field.HeaderText = "IP No"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control49(field.HeaderStyle)
            __BuildControl__control50(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim recordButton As New HtmlInputButton()
            recordButton.TemplateControl = Me
            CType(recordButton, IAttributeAccessor).SetAttribute("type", "button")
            recordButton.ID = "BtnPR"
            recordButton.Value = "Medical Record"
            CType(recordButton, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(recordButton, IAttributeAccessor).SetAttribute("title", "View medical record")
            AddHandler recordButton.DataBinding, AddressOf __DataBinding__control53
            result = recordButton
            Return result
        End Function

        Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim recordButton As HtmlInputButton = CType(sender, HtmlInputButton)
            container = CType(recordButton.BindingContainer, IDataItemContainer)
            CType(recordButton, IAttributeAccessor).SetAttribute("data-ptno", Convert.ToString(Me.Eval("PtNo"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control52(ByVal __ctrl As Control)
            Dim recordButton As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl("                                           " & vbCrLf & "                                            "))
            recordButton = __BuildControl__control53()
            parser.AddParsedSubObject(recordButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control54(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As TemplateField
            Dim result As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control52), Nothing)
            field.ItemStyle.CssClass = "hiding"
            __BuildControl__control54(field.HeaderStyle)
            __BuildControl__control55(field.ItemStyle)
            result = field
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As DataControlFieldCollection)
            Dim patientIdField As BoundField = __BuildControl__control13()
            __ctrl.Add(patientIdField)
            Dim serialField, ipNumberField As BoundField
            Dim recordField As TemplateField
            Dim mrdNoField As BoundField = __BuildControl__control16()
            __ctrl.Add(mrdNoField)
            Dim nameField As TemplateField = __BuildControl__control19()
            __ctrl.Add(nameField)
            Dim genderField As BoundField = __BuildControl__control25()
            __ctrl.Add(genderField)
            Dim ageField As BoundField = __BuildControl__control28()
            __ctrl.Add(ageField)
            Dim mobileField As BoundField = __BuildControl__control31()
            __ctrl.Add(mobileField)
            Dim emailField As BoundField = __BuildControl__control34()
            __ctrl.Add(emailField)
            Dim nationalityField As BoundField = __BuildControl__control37()
            __ctrl.Add(nationalityField)
            Dim menuField As TemplateField = __BuildControl__control40()
            __ctrl.Add(menuField)
            serialField = __BuildControl__control45()
            __ctrl.Add(serialField)
            ipNumberField = __BuildControl__control48()
            __ctrl.Add(ipNumberField)
            recordField = __BuildControl__control51()
            __ctrl.Add(recordField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdPatients() As GridView
            Dim result As GridView
            Dim grid As New GridView()
            grdPatients = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdPatients"
            grid.ShowHeaderWhenEmpty = True
            grid.CssClass = "CommonTable dataTable"
            grid.AllowSorting = True
            grid.AutoGenerateColumns = False
            grid.PageSize = 12
            grid.BorderStyle = BorderStyle.None
            grid.ViewStateMode = ViewStateMode.Enabled
            grid.CellPadding = 0
            grid.AllowPaging = True
            grid.GridLines = GridLines.None
            grid.Width = New Unit(100.0R, UnitType.Percentage)
            __BuildControl__control7(grid.AlternatingRowStyle)
            __BuildControl__control8(grid.RowStyle)
            __BuildControl__control9(grid.HeaderStyle)
            __BuildControl__control10(grid.PagerSettings)
            __BuildControl__control11(grid.PagerStyle)
            __BuildControl__control12(grid.Columns)
            result = grid
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPtno() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctl As New HtmlInputHidden()
            hdnPtno = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctl.ID = "hdnPtno"
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnDoCode() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctl As New HtmlInputHidden()
            hdnDoCode = ctl
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctl.ID = "hdnDoCode"
            ctl.EnableViewState = False
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSearchListDiv() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctl As New HtmlGenericControl("div")
            SearchListDiv = ctl
            ctl.TemplateControl = Me
            ctl.ID = "SearchListDiv"
            CType(ctl, IAttributeAccessor).SetAttribute("style", "height: 400px;width:auto;margin-top:4px;")
            Dim grid As GridView
            Dim ptnoHidden, doCodeHidden As HtmlInputHidden
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25861, 720, True))
            grid = __BuildControlgrdPatients()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26581, 1134, True))
            ptnoHidden = __BuildControlhdnPtno()
            parser.AddParsedSubObject(ptnoHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27715, 969, True))
            doCodeHidden = __BuildControlhdnDoCode()
            parser.AddParsedSubObject(doCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim appSearchDiv As HtmlGenericControl
            Dim loadProgress As UpdateProgress
            Dim searchListDivision As HtmlGenericControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            appSearchDiv = __BuildControlAppSearch()
            parser.AddParsedSubObject(appSearchDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            loadProgress = __BuildControldivLoadMessage()
            parser.AddParsedSubObject(loadProgress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""divMessage"" class=""divLoadStatus"" style=""display: none"">" & vbCrLf & "                    </div>" & vbCrLf & "                    " & vbCrLf & "                    "))
            searchListDivision = __BuildControlSearchListDiv()
            parser.AddParsedSubObject(searchListDivision)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As AsyncPostBackTrigger
            Dim result As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnSearch"
            trigger.EventName = "ServerClick"
            result = trigger
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As AsyncPostBackTrigger
            Dim result As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnClear"
            trigger.EventName = "ServerClick"
            result = trigger
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim searchTrigger As AsyncPostBackTrigger = __BuildControl__control57()
            __ctrl.Add(searchTrigger)
            Dim clearTrigger As AsyncPostBackTrigger = __BuildControl__control58()
            __ctrl.Add(clearTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim result As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel2 = panel
            panel.TemplateControl = Me
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
            panel.ID = "UpdatePanel2"
            __BuildControl__control56(panel.Triggers)
            result = panel
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidHeight() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctl As New HtmlInputHidden()
            hidHeight = ctl
            ctl.TemplateControl = Me
            CType(ctl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctl.ID = "hidHeight"
            result = ctl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim moduleHidden As HtmlInputHidden
            Dim opRadio, ipRadio As HtmlInputRadioButton
            Dim panel As UpdatePanel
            Dim heightHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divErrorMessage"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""div1"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "    "))
            moduleHidden = __BuildControlhdnModule()
            parser.AddParsedSubObject(moduleHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28684, 609, True))
            opRadio = __BuildControlOptOP()
            parser.AddParsedSubObject(opRadio)
            parser.AddParsedSubObject(New LiteralControl("<label for=""OptOP""" & vbCrLf & "                    style=""font-size: 14px; color: black; font-weight: bold; position: relative;" & vbCrLf & "                    top: -2px; padding-right: 12px; cursor: pointer;"">OP</label>" & vbCrLf & "                "))
            ipRadio = __BuildControlOptIP()
            parser.AddParsedSubObject(ipRadio)
            parser.AddParsedSubObject(New LiteralControl("<label for=""OptIP"" style=""font-size: 14px;" & vbCrLf & "                    color: black; font-weight: bold; position: relative; top: -2px; cursor: pointer;"">IP</label>" & vbCrLf & "            </div>" & vbCrLf & "            "))
            panel = __BuildControlUpdatePanel2()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29293, 269, True))
            heightHidden = __BuildControlhidHeight()
            parser.AddParsedSubObject(heightHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mrd_mrdhome_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/MRD/MRDMaster.master"
            InitializeCulture()
            AddContentTemplate("Masterhead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            AddContentTemplate("DoctorContentPlaceHolder", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -430927740
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

Namespace ASP
Partial Class insurance_billsettlement_aspx
    Inherits Global.Insurance_BillSettlement

    '''<summary>
    '''__BuildControlbtnAdd building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnAdd() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        ' The field is assigned here so that page code can reach the button through btnAdd once
        ' the control tree exists.
        Me.btnAdd = __ctrl
        ' The skin is applied before the properties set below, so those explicit values win over
        ' anything the skin sets.
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'btnAdd
        '
        __ctrl.ID = "btnAdd"
        __ctrl.Text = "Add"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("Style") = "height: 30px; width: 100px; top: 0px; left: 0px;"
        ' With submit behaviour off, the button renders as type="button" and posts back through
        ' script. Pressing Enter in a text field does not fire it.
        __ctrl.UseSubmitBehavior = False

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnEdit building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnEdit() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btnEdit = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'btnEdit
        '
        __ctrl.ID = "btnEdit"
        __ctrl.Text = "Edit"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("Style") = "height: 30px; width: 100px;"
        ' Same button rendering as Add. Only the inline style differs, as it leaves out the top
        ' and left offsets.
        __ctrl.UseSubmitBehavior = False

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnDelete building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnDelete() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btnDelete = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'btnDelete
        '
        __ctrl.ID = "btnDelete"
        __ctrl.Text = "Delete"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("Style") = "height: 30px; width: 100px;"
        __ctrl.UseSubmitBehavior = False

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnCancel building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnCancel() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btnCancel = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'btnCancel
        '
        __ctrl.ID = "btnCancel"
        ' The "[Alt+C]" hint in the caption must name the same key as AccessKey. Change both
        ' together.
        __ctrl.Text = "Cancel[Alt+C]"
        __ctrl.AccessKey = "C"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("Style") = "height: 30px; width: 100px;"
        __ctrl.UseSubmitBehavior = False

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnClose building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnClose() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btnClose = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'btnClose
        '
        __ctrl.ID = "btnClose"
        ' The "[Alt+O]" caption and AccessKey "O" have to stay in step, like Cancel's pair.
        __ctrl.Text = "Close[Alt+O]"
        __ctrl.AccessKey = "O"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("Style") = "height: 30px; width: 100px;"
        __ctrl.UseSubmitBehavior = False

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControldivBottomSave building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivBottomSave() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divBottomSave = __ctrl

        '
        'divBottomSave
        '
        __ctrl.TemplateControl = Me
        ' The ID is set after TemplateControl so the div resolves against this page.
        __ctrl.ID = "divBottomSave"

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' Children render in the order they are added here: Save, Add, Edit, Delete, Cancel,
        ' Close. The literals between them only carry line breaks and indentation. To reorder the
        ' buttons, move the build-and-add pairs.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim btnSave As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnSave
        __parser.AddParsedSubObject(btnSave)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim btnAdd As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnAdd
        __parser.AddParsedSubObject(btnAdd)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim btnEdit As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnEdit
        __parser.AddParsedSubObject(btnEdit)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim btnDelete As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnDelete
        __parser.AddParsedSubObject(btnDelete)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim btnCancel As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnCancel
        __parser.AddParsedSubObject(btnCancel)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim btnClose As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnClose
        __parser.AddParsedSubObject(btnClose)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' This is the alternating-row style for the rejection category grid.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control17(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "grdAltItemStyle"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "grdItemStyle"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        ' Bold header text is set here as well as through the HDRLEFT class, so a style sheet that
        ' overrides the class does not remove it.
        __ctrl.Font.Bold = True
        __ctrl.CssClass = "HDRLEFT"

    End Sub

    '''<summary>
    '''__BuildControldgRejCategory building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldgRejCategory() As Global.System.Web.UI.WebControls.DataGrid

        Dim __ctrl As Global.System.Web.UI.WebControls.DataGrid

        __ctrl = New Global.System.Web.UI.WebControls.DataGrid
        Me.dgRejCategory = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'dgRejCategory
        '
        __ctrl.ID = "dgRejCategory"
        ' The grid fills the full width of its scrolling div.
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100, Global.System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.CellSpacing = 1
        __ctrl.CssClass = "grdDetails "
        __ctrl.BorderStyle = Global.System.Web.UI.WebControls.BorderStyle.None
        ' Alternate rows, plain rows and the header each get their own CSS class from the helper
        ' methods.
        Me.__BuildControl__control17(__ctrl.AlternatingItemStyle)
        Me.__BuildControl__control18(__ctrl.ItemStyle)
        Me.__BuildControl__control19(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControldiv2 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldiv2() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.div2 = __ctrl

        '
        'div2
        '
        __ctrl.Attributes("class") = "grdList"
        __ctrl.ID = "div2"
        ' The fixed 345px height with overflow auto keeps a long category list scrolling inside
        ' the pop-up instead of stretching it.
        __ctrl.Attributes("style") = "overflow: auto; width: 100%; height: 345px;"

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        "))

        Dim dgRejCategory As Global.System.Web.UI.WebControls.DataGrid = Me.__BuildControldgRejCategory
        __parser.AddParsedSubObject(dgRejCategory)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlHidden1 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlHidden1() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Me.Hidden1 = __ctrl

        '
        'Hidden1
        '
        __ctrl.ID = "Hidden1"
        __ctrl.Attributes("type") = "hidden"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnRejClose building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnRejClose() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btnRejClose = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'btnRejClose
        '
        __ctrl.ID = "btnRejClose"
        __ctrl.Text = "Close"
        __ctrl.CssClass = "NewButton"
        __ctrl.UseSubmitBehavior = False

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControldivRejection building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivRejection() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' The field is assigned before the children are added, so page code can show or hide the
        ' whole pop-up through divRejection.
        Me.divRejection = __ctrl

        '
        'divRejection
        '
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divRejection"
        __ctrl.Attributes("class") = "LGBorder"
        ' Each CSS property is given once: the box renders with position absolute and display
        ' block. The string pieces join with no added spaces, so the break inside "z-index"
        ' is harmless.
        __ctrl.Attributes("style") = "width: 80%; position: absolute; border-radius: 5px; z-ind" & _
            "ex: 1; margin: -33% 12%; cursor: pointer; display: block; background-color: rgb(247" & _
            ", 247, 247); border: 1"

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' The two numbers are the offset and the length of a static markup block in the page's
        ' resource, and they always go together. Editing the markup around the pop-up changes
        ' both.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37364, 1267, True))

        Dim div2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldiv2
        __parser.AddParsedSubObject(div2)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38631, 437, True))

        Dim Hidden1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlHidden1
        __parser.AddParsedSubObject(Hidden1)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim btnRejClose As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnRejClose
        __parser.AddParsedSubObject(btnRejClose)

        ' This literal closes a table cell, a row and a table. The markup emitted earlier inside
        ' this div must open all three, so moving the close button or the hidden field out of
        ' place breaks the nesting.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtSIInvNo building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSIInvNo() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSIInvNo = __ctrl

        '
        'txtSIInvNo
        '
        __ctrl.ID = "txtSIInvNo"
        __ctrl.Attributes("style") = "margin-left: 10%; width: 71%;"
        ' Returning false from a keypress handler cancels the key. Whatever decimalOnly returns
        ' decides which characters reach the box.
        __ctrl.Attributes("onkeypress") = "return decimalOnly(event, false)"
        __ctrl.Attributes("onblur") = " "
        __ctrl.Attributes("type") = "text"
        __ctrl.Attributes("class") = "Textbox"
        ' MaxLength stops typing past 6 characters in the browser only. A posted value is not cut
        ' to that length. Size 8 sets the visible width in characters, which is independent of the
        ' width set in the style.
        __ctrl.MaxLength = 6
        __ctrl.Size = 8

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtSIPtName building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSIPtName() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSIPtName = __ctrl

        '
        'txtSIPtName
        '
        __ctrl.Attributes("class") = "textbox"
        __ctrl.Attributes("style") = "margin-left: 5%; width: 71%;"
        __ctrl.ID = "txtSIPtName"
        ' ValidAlphabet's return value decides, key by key, what can be typed into the name.
        __ctrl.Attributes("onkeypress") = "return ValidAlphabet(event);"
        ' The name passes through toUpper when focus leaves the box, so what gets posted is
        ' whatever that function leaves in the field.
        __ctrl.Attributes("onblur") = "toUpper(this);"
        __ctrl.Attributes("type") = "text"
        ' This caps typed names at 40 characters in the browser.
        __ctrl.MaxLength = 40

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtSIFrom building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSIFrom() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSIFrom = __ctrl

        '
        'txtSIFrom
        '
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtSIFrom"
        __ctrl.Name = "txtSIFrom"
        ' NewCal receives the literal 'txtSIFrom'. If the ID is renamed without updating this
        ' string, the calendar targets a different element.
        __ctrl.Attributes("onclick") = "javascript: NewCal('txtSIFrom', 'ddmmyyyy')"
        __ctrl.Attributes("style") = "width: 25%; margin-left: 5px;"
        ' A ddmmyyyy date is 8 digits, and 10 leaves room for two separators between them.
        __ctrl.MaxLength = 10

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtSITo building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSITo() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSITo = __ctrl

        '
        'txtSITo
        '
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtSITo"
        __ctrl.Name = "txtSITo"
        ' The same pairing applies here: the string 'txtSITo' must match this box's ID.
        __ctrl.Attributes("onclick") = "javascript: NewCal('txtSITo', 'ddmmyyyy')"
        __ctrl.Attributes("style") = "width: 25%; margin-left: 5px;"
        __ctrl.MaxLength = 10

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtSIPtNo building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSIPtNo() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSIPtNo = __ctrl

        '
        'txtSIPtNo
        '
        __ctrl.ID = "txtSIPtNo"
        __ctrl.Attributes("style") = "margin-left: 10%; width: 71%;"
        __ctrl.Attributes("type") = "text"
        __ctrl.Attributes("class") = "Textbox"
        ' This allows up to 10 characters of patient number. The text box adds no key filter of
        ' its own.
        __ctrl.MaxLength = 10
        __ctrl.Size = 15

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlchkOp building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkOp() As Global.System.Web.UI.WebControls.CheckBox

        Dim __ctrl As Global.System.Web.UI.WebControls.CheckBox

        __ctrl = New Global.System.Web.UI.WebControls.CheckBox
        Me.chkOp = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'chkOp
        '
        __ctrl.ID = "chkOp"
        ' The leading space keeps the caption from touching the box.
        __ctrl.Text = " Op"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlchkIp building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkIp() As Global.System.Web.UI.WebControls.CheckBox

        Dim __ctrl As Global.System.Web.UI.WebControls.CheckBox

        __ctrl = New Global.System.Web.UI.WebControls.CheckBox
        Me.chkIp = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'chkIp
        '
        __ctrl.ID = "chkIp"
        __ctrl.Text = " Ip"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlchkPharm building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkPharm() As Global.System.Web.UI.WebControls.CheckBox

        Dim __ctrl As Global.System.Web.UI.WebControls.CheckBox

        __ctrl = New Global.System.Web.UI.WebControls.CheckBox
        Me.chkPharm = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'chkPharm
        '
        __ctrl.ID = "chkPharm"
        __ctrl.Text = " Pharmacy"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlchkBill building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkBill() As Global.System.Web.UI.WebControls.CheckBox

        Dim __ctrl As Global.System.Web.UI.WebControls.CheckBox

        __ctrl = New Global.System.Web.UI.WebControls.CheckBox
        Me.chkBill = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'chkBill
        '
        __ctrl.ID = "chkBill"
        __ctrl.Text = " Billing"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlchkStart building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkStart() As Global.System.Web.UI.WebControls.CheckBox

        Dim __ctrl As Global.System.Web.UI.WebControls.CheckBox

        __ctrl = New Global.System.Web.UI.WebControls.CheckBox
        Me.chkStart = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'chkStart
        '
        __ctrl.ID = "chkStart"
        __ctrl.Text = "Start With"
        ' The box starts ticked on first load. On postback, the posted checkbox state replaces
        ' this default.
        __ctrl.Checked = True
        __ctrl.Attributes("Style") = "font-weight: bold;"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnSISearch building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnSISearch() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btnSISearch = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'btnSISearch
        '
        __ctrl.ID = "btnSISearch"
        __ctrl.CssClass = "NewButton BtnStyleWidth"
        __ctrl.Text = "Search"
        __ctrl.UseSubmitBehavior = False

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnSIClose building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnSIClose() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btnSIClose = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        'btnSIClose
        '
        __ctrl.ID = "btnSIClose"
        __ctrl.CssClass = "NewButton BtnStyleWidth"
        __ctrl.Text = "Close"
        __ctrl.UseSubmitBehavior = False
        ' A server control with Visible set to False renders no HTML at all, so client script
        ' cannot reveal it. Only server code that sets Visible to True brings the button back.
        __ctrl.Visible = False

        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control22(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "grdItemStyle"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control23(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "grdHeader"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control24(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = "grdAltItemStyle"

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control27(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.Font.Bold = True
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
        ' A percentage width resolves against the grid's width. At 2% of a 1000px grid, that is
        ' about 20px.
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(2, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(2, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    '''<summary>
    '''__BuildControl__control26 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26() As Global.System.Web.UI.WebControls.BoundColumn

        Dim __ctrl As Global.System.Web.UI.WebControls.BoundColumn

        ' If the bound source has no "Sl" field, this column throws when the grid binds.
        __ctrl = New Global.System.Web.UI.WebControls.BoundColumn

        '
        '__control26
        '
        __ctrl.DataField = "Sl"
        __ctrl.HeaderText = "Sl#"
        ' The header and the cells both take 2% width with left alignment, so the serial column
        ' stays narrow and its header stays over its values. Change both helpers together.
        Me.__BuildControl__control27(__ctrl.HeaderStyle)
        Me.__BuildControl__control28(__ctrl.ItemStyle)

        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control30(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' This is the fixed header text for the bill number column.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Bill#"))

    End Sub

    '''<summary>
    '''__BuildControl__control32 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control32() As Global.System.Web.UI.WebControls.Label

        Dim __ctrl As Global.System.Web.UI.WebControls.Label

        __ctrl = New Global.System.Web.UI.WebControls.Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)

        '
        '__control32
        '
        __ctrl.ID = "lbInvoices"
        ' The handler runs once for every row during binding. Each DataGridItem is its own naming
        ' container, so the label ID repeats in every row without a clash, and server code finds
        ' it with FindControl on the row.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control32

        Return __ctrl
    End Function

    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = CType(sender, Global.System.Web.UI.WebControls.Label)


        Dim container As Global.System.Web.UI.WebControls.DataGridItem
        ' This cast holds only while the label sits inside a DataGrid template. Placed under any
        ' other binding container, it throws InvalidCastException during DataBind.
        container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.DataGridItem)
        ' Eval looks up "DataItem.Bm_No" on each row's data item at bind time. If the source has
        ' no such field it throws. A DBNull value becomes an empty string through
        ' Convert.ToString.
        __ctrl.Text = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(container, "DataItem.Bm_No"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub 

    '''<summary>
    '''__BuildControl__control33 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control33() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '
        '__control33
        '
        __ctrl.ID = "hdnbmNo"
        ' The handler fills this row's copy of hdnbmNo each time the grid binds. Rows that are not
        ' rebound keep their earlier values.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control33

        Return __ctrl
    End Function

    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)


        Dim container As Global.System.Web.UI.WebControls.DataGridItem
        container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.DataGridItem)
        ' This is the same Bm_No the row's label shows. The label only displays it, while this
        ' hidden field carries it back to the server in the form post.
        __ctrl.Value = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(container, "DataItem.Bm_No"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub 

    '''<summary>
    '''__BuildControl__control34 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control34() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '
        '__control34
        '
        __ctrl.ID = "hidSlno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control34

        Return __ctrl
    End Function

    Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)


        Dim container As Global.System.Web.UI.WebControls.DataGridItem
        container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.DataGridItem)
        ' Bmc_slno is bound the same way as Bm_No. A missing field throws at bind time, and DBNull
        ' turns into an empty value.
        __ctrl.Value = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(container, "DataItem.Bmc_slno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub 

    '''<summary>
    '''__BuildControl__control35 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control35() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '
        '__control35
        '
        __ctrl.ID = "hdndate"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control35

        Return __ctrl
    End Function

    Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)


        Dim container As Global.System.Web.UI.WebControls.DataGridItem
        container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.DataGridItem)
        ' Convert.ToString with CurrentCulture formats a date by the culture of the thread serving
        ' the request. The same Bmd_Date can therefore post back day-first on one server and
        ' month-first on another. Client code that reads hdndate has to expect the server's
        ' culture.
        __ctrl.Value = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(container, "DataItem.Bmd_Date"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub 

    '''<summary>
    '''__BuildControl__control36 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control36() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '
        '__control36
        '
        __ctrl.ID = "hdninsurance"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control36

        Return __ctrl
    End Function

    Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)


        Dim container As Global.System.Web.UI.WebControls.DataGridItem
        container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.DataGridItem)
        ' The insurer value is posted back per row. It is an empty string when the column holds
        ' DBNull.
        __ctrl.Value = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(container, "DataItem.Insurance"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub 

    '''<summary>
    '''__BuildControl__control37 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control37() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '
        '__control37
        '
        __ctrl.ID = "hdnpatname"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control37

        Return __ctrl
    End Function

    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)


        Dim container As Global.System.Web.UI.WebControls.DataGridItem
        container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.DataGridItem)
        ' The patient name is kept as bound, so any case change made in the search box does not
        ' apply here.
        __ctrl.Value = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(container, "DataItem.Ptc_Name"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub 

    '''<summary>
    '''__BuildControl__control38 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control38() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '
        '__control38
        '
        __ctrl.ID = "hdntypefet"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control38

        Return __ctrl
    End Function

    Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As Global.System.EventArgs)

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)


        Dim container As Global.System.Web.UI.WebControls.DataGridItem
        container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.DataGridItem)
        ' The Type column is read as text in the current culture. A numeric code comes out as its
        ' digits, for example 2 becomes "2".
        __ctrl.Value = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(container, "DataItem.Type"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub 

    '''<summary>
    '''__BuildControl__control39 building method.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control39() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        '
        '__control39
        '
        __ctrl.ID = "hdnptno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control39

        Return __ctrl
    End Function

End Class
End Namespace

' Stand-in for the DevExpress WinForms suite (not available here), with only the members the
' project's forms use, each built on the matching System.Windows.Forms control.

Namespace DevExpress.Utils
    Public Enum HorzAlignment : [Default] : Near : Center : Far : End Enum
    Public Enum WordWrap : [Default] : Wrap : NoWrap : End Enum
    Public Class TextOptions
        Public Property HAlignment As HorzAlignment : Public Property WordWrap As WordWrap
    End Class
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean : Public Property UseForeColor As Boolean : Public Property UseFont As Boolean
        Public Property UseImage As Boolean : Public Property UseTextOptions As Boolean
    End Class
    Public Class AppearanceObject
        Private _back As Color = Color.Empty, _fore As Color = Color.Empty, _font As Font
        Public Event Changed As EventHandler
        Public Property GradientMode As System.Drawing.Drawing2D.LinearGradientMode
        Public ReadOnly Property Options As New AppearanceOptions()
        Public ReadOnly Property TextOptions As New TextOptions()
        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                ' Setting a colour here leaves Options.UseBackColor and UseForeColor as they were,
                ' whereas in DevExpress setting BackColor or ForeColor also turns on the matching
                ' Use option.
                _back = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        ' Applies colours/font to a control; a transparent colour only where the control accepts it.
        Friend Sub ApplyTo(c As Control)
            Dim clear = _back.A < 255 AndAlso Not _back.IsEmpty
            If (Options.UseBackColor OrElse Not _back.IsEmpty) AndAlso Not (clear AndAlso (TypeOf c Is TextBoxBase OrElse TypeOf c Is ComboBox)) Then
                Try
                    c.BackColor = _back
                Catch ex As ArgumentException ' Mono: control does not support transparent colours
                End Try
            End If
            If Not _fore.IsEmpty Then c.ForeColor = _fore
            If _font IsNot Nothing Then c.Font = _font
        End Sub
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle : Flat : UltraFlat : Style3D : Office2003 : Skin : End Enum
    Public Class UserLookAndFeel
        ''' <summary>
        ''' Style is only stored: Windows Forms paints the controls whatever it holds, whereas
        ''' DevExpress paints each editor in the chosen style.
        ''' </summary>
        Public Property Style As LookAndFeelStyle
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles : [Default] : NoBorder : Simple : Flat : HotFlat : UltraFlat : Style3D : Office2003 : End Enum
    Public Enum ButtonPredefines : Ellipsis : Close : Right : Left : Up : Down : OK : Plus : Minus : Undo : Redo : Delete : Combo : Glyph : End Enum
    Public Enum TextEditStyles : Standard : DisableTextEditor : HideTextEditor : End Enum
    Public Enum CheckStyles : Standard : Radio : UserDefined : End Enum
    Public Class EditorButton
        Public Property Kind As ButtonPredefines
        Public Sub New() : End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class
    Public Class EditorButtonCollection : Inherits System.Collections.ObjectModel.Collection(Of EditorButton)
        Public Sub AddRange(buttons() As EditorButton)
            For Each b In buttons : Add(b) : Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ' Settings shared by every editor's Properties; Changed tells the owning control to re-apply them.
    Public Class RepositoryItem : Implements ISupportInitialize
        Private _autoHeight As Boolean = True, _maxLength As Integer, _caption As String, _rows As Integer
        Private _check As XtraEditors.Controls.CheckStyles, _editStyle As XtraEditors.Controls.TextEditStyles
        Friend TextEditStyleSet As Boolean
        Public Event Changed As EventHandler
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject()
        ''' <summary>
        ''' AppearanceDisabled is never applied to any control in this stub; in DevExpress it sets
        ''' how a disabled editor looks.
        ''' </summary>
        Public ReadOnly Property AppearanceDisabled As New DevExpress.Utils.AppearanceObject()
        Public ReadOnly Property Buttons As New XtraEditors.Controls.EditorButtonCollection()
        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        ''' <summary>True between BeginInit and EndInit (the designer setting the editor up): the editor raises no change events.</summary>
        Public ReadOnly Property IsLoading As Boolean
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _IsLoading = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _IsLoading = False
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Property AutoHeight As Boolean
            Get
                Return _autoHeight
            End Get
            Set(value As Boolean)
                _autoHeight = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property CheckStyle As XtraEditors.Controls.CheckStyles
            Get
                Return _check
            End Get
            Set(value As XtraEditors.Controls.CheckStyles)
                _check = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property TextEditStyle As XtraEditors.Controls.TextEditStyles
            Get
                Return _editStyle
            End Get
            Set(value As XtraEditors.Controls.TextEditStyles)
                _editStyle = value : TextEditStyleSet = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property DropDownRows As Integer
            Get
                Return _rows
            End Get
            Set(value As Integer)
                _rows = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Class TextEdit : Inherits TextBox
        Public Event EditValueChanged As EventHandler
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> Public ReadOnly Property Properties As New Repository.RepositoryItem()
        Public Sub New()
            AddHandler Properties.Changed, Sub(s, e)
                                               If Properties.MaxLength > 0 Then MaxLength = Properties.MaxLength
                                               If Not Multiline Then AutoSize = Properties.AutoHeight
                                               Properties.Appearance.ApplyTo(Me)
                                               Dim h = Properties.Appearance.TextOptions.HAlignment
                                               TextAlign = If(h = Utils.HorzAlignment.Far, HorizontalAlignment.Right, If(h = Utils.HorzAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
                                           End Sub
        End Sub
        Public Overridable Property EditValue As Object
            Get
                ' EditValue always reads back as the text, so a number set on it returns as a
                ' string and Nothing returns as ""; DevExpress returns the value that was set.
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", Convert.ToString(value))
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class
    ''' <summary>
    ''' Buttons is ignored and no button is drawn. DateEdit gets no calendar and a string EditValue,
    ''' unlike DevExpress, where DateEdit shows a drop-down calendar and holds a DateTime.
    ''' </summary>
    Public Class ButtonEdit : Inherits TextEdit : End Class
    Public Class DateEdit : Inherits ButtonEdit : End Class
    Public Class MemoEdit : Inherits TextEdit
        Public Sub New()
            Multiline = True : ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        End Sub
    End Class
    Public Class CheckEdit : Inherits CheckBox
        Public Event EditValueChanged As EventHandler
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> Public ReadOnly Property Properties As New Repository.RepositoryItem()
        Public Sub New()
            AddHandler Properties.Changed, Sub(s, e)
                                               If Properties.Caption IsNot Nothing Then Text = Properties.Caption
                                               Properties.Appearance.ApplyTo(Me)
                                           End Sub
        End Sub
        Protected Overridable ReadOnly Property IsRadio As Boolean
            Get
                Return Properties.CheckStyle = XtraEditors.Controls.CheckStyles.Radio
            End Get
        End Property
        Public Overridable Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Dim s = If(value Is Nothing OrElse IsDBNull(value), "", Convert.ToString(value).Trim())
                Checked = String.Equals(s, "True", StringComparison.OrdinalIgnoreCase) OrElse (IsNumeric(s) AndAlso CDbl(s) <> 0)
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Not Properties.IsLoading Then MyBase.OnCheckedChanged(e)
            ' All radio-style CheckEdits under one parent form a single group here; DevExpress
            ' groups them by RadioGroupIndex instead.
            If Checked AndAlso IsRadio AndAlso Parent IsNot Nothing Then
                For Each o In Parent.Controls.OfType(Of CheckEdit)()
                    If o IsNot Me AndAlso o.IsRadio Then o.Checked = False
                Next
            End If
            If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            Dim keep = IsRadio AndAlso Checked AndAlso AutoCheck ' a checked radio stays checked when clicked
            If keep Then AutoCheck = False
            MyBase.OnClick(e)
            If keep Then AutoCheck = True
        End Sub
    End Class
    Public Class ComboBoxEdit : Inherits ComboBox
        Public Event EditValueChanged As EventHandler
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> Public ReadOnly Property Properties As New Repository.RepositoryItem()
        Public Sub New()
            ' The control starts as a list that refuses typed text. In DevExpress, ComboBoxEdit's
            ' TextEditStyle defaults to Standard, which accepts typing.
            DropDownStyle = ComboBoxStyle.DropDownList
            AddHandler Properties.Changed, Sub(s, e)
                                               If Properties.MaxLength > 0 Then MaxLength = Properties.MaxLength
                                               If Properties.DropDownRows > 0 Then MaxDropDownItems = Math.Min(100, Properties.DropDownRows)
                                               If Properties.TextEditStyleSet Then DropDownStyle = If(Properties.TextEditStyle = XtraEditors.Controls.TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                                               Properties.Appearance.ApplyTo(Me)
                                           End Sub
        End Sub
        Public Overridable Property EditValue As Object
            Get
                Return If(String.IsNullOrEmpty(ValueMember), Text, SelectedValue)
            End Get
            Set(value As Object)
                Dim empty = value Is Nothing OrElse IsDBNull(value)
                If Not String.IsNullOrEmpty(ValueMember) Then
                    If empty Then SelectedIndex = -1 Else SelectedValue = value
                ElseIf DropDownStyle = ComboBoxStyle.DropDownList Then
                    SelectedIndex = If(empty, -1, FindStringExact(Convert.ToString(value)))
                Else
                    Text = If(empty, "", Convert.ToString(value))
                End If
            End Set
        End Property
        ' While a data source is bound but its ValueMember is not set yet, the value is the whole row:
        ' no value change is reported until the binding is complete.
        Protected Overrides Sub OnSelectedValueChanged(e As EventArgs)
            If DataSource IsNot Nothing AndAlso ValueMember = "" Then Exit Sub
            MyBase.OnSelectedValueChanged(e)
        End Sub
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If DropDownStyle <> ComboBoxStyle.DropDownList Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class
    Public Class LabelControl : Inherits Label
        Public ReadOnly Property Appearance As New Utils.AppearanceObject()
        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub
        Protected Overrides Sub OnCreateControl()
            ' The alignment is read only once, when the control is created, so a later HAlignment
            ' change does not move the text as it would in DevExpress.
            MyBase.OnCreateControl() : Dim h = Appearance.TextOptions.HAlignment
            TextAlign = If(h = Utils.HorzAlignment.Far, ContentAlignment.MiddleRight, If(h = Utils.HorzAlignment.Center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft))
        End Sub
    End Class
    Public Class GroupControl : Inherits GroupBox : Implements ISupportInitialize
        Private _caption As String = "", _showCaption As Boolean = True
        Public ReadOnly Property Appearance As New Utils.AppearanceObject()
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel()
        ''' <summary>
        ''' This value is stored but ignored: the GroupBox always draws its own frame.
        ''' </summary>
        Public Shadows Property BorderStyle As XtraEditors.Controls.BorderStyles
        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub
        ' The caption is stored; the GroupBox only shows it while ShowCaption is True.
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                _caption = If(value, "") : MyBase.Text = If(_showCaption, _caption, "")
            End Set
        End Property
        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(value As Boolean)
                _showCaption = value : MyBase.Text = If(value, _caption, "")
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class
    Public Class PanelControl : Inherits Panel : Implements ISupportInitialize
        Private _border As XtraEditors.Controls.BorderStyles, _text As String = ""
        Public ReadOnly Property Appearance As New Utils.AppearanceObject()
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel()
        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
            BorderStyle = XtraEditors.Controls.BorderStyles.Default
        End Sub
        Public Shadows Property BorderStyle As XtraEditors.Controls.BorderStyles
            Get
                Return _border
            End Get
            Set(value As XtraEditors.Controls.BorderStyles)
                _border = value
                ' Every style except NoBorder and Style3D, Default included, becomes a single line
                ' here; DevExpress draws Default from the current look and feel.
                MyBase.BorderStyle = If(value = XtraEditors.Controls.BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None,
                                     If(value = XtraEditors.Controls.BorderStyles.Style3D, System.Windows.Forms.BorderStyle.Fixed3D, System.Windows.Forms.BorderStyle.FixedSingle))
            End Set
        End Property
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Overrides Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "") : MyBase.Text = _text
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class
    Public Class SimpleButton : Inherits Button
        Public ReadOnly Property Appearance As New Utils.AppearanceObject()
        ''' <summary>
        ''' ImageAlignment is only stored here, while DevExpress uses it to place the button's
        ''' image.
        ''' </summary>
        Public Property ImageAlignment As Utils.HorzAlignment
        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub
    End Class
    Public Class XtraForm : Inherits Form
        Public ReadOnly Property Appearance As New Utils.AppearanceObject()
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel()
        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTab
    Public Class XtraTabPage : Inherits TabPage
        Public ReadOnly Property Appearance As New Utils.AppearanceObject()
        ''' <summary>
        ''' This is only a stored flag: setting it to False does not hide the tab, as it does in
        ''' DevExpress.
        ''' </summary>
        Public Property PageVisible As Boolean = True
        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub
    End Class
    Public Class XtraTabControl : Inherits TabControl : Implements ISupportInitialize
        Public Event SelectedPageChanged As EventHandler
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit : End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit : End Sub
    End Class
End Namespace

' Stand-in for the framework's controls (TELTANORSystem.GUI.Controls and TELTANORSystem.Controls):
' each is the WinForms control of its kind, with the properties JalnoTor's designers set.
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Namespace GUI.Controls

    Public Class TELTANORTextBox
        Inherits TextBox
        Public Property AllowNegativeNumbers As Boolean
        Public Property AssociateLabel As Label
        Public Property AssociateLabelAutoSize As Boolean
        Public Property AssociateLabelHighlightOnFocus As Boolean
        Public Property AssociateLabelPadding As Integer
        Public Property AssociateLabelPosition As TELTANORCaptionlabelPosition
        Public Property AssociateLabelText As String
        Public Property BackColorOnFocus As Color
        Public Property BackColorOnUnEditable As Color
        Public Property ChangeBackColorOnFocus As Boolean
        Public Property ContentSpec As TELTANORTextSpec
        Public Property Editable As Boolean = True
        Public Property EnforceLowerCase As Boolean
        Public Property EnforceNormalCase As Boolean
        Public Property EnforceUpperCase As Boolean
        Public Property HasAssociateLabel As Boolean
        Public Property MoneyPrecision As Integer
        Public Property StripTabsAndNewlinesFromClipboardText As Boolean
        Public Property StripTabsFromClipboardText As Boolean
    End Class

    Public Class TELTANORCheckBox
        Inherits CheckBox
        Public Property Editable As Boolean = True
    End Class

    Public Class TELTANORComboBox
        Inherits ComboBox
        Public Property AssociateLabel As Label
        Public Property AssociateLabelAutoSize As Boolean
        Public Property AssociateLabelHighlightOnFocus As Boolean
        Public Property AssociateLabelPadding As Integer
        Public Property AssociateLabelPosition As TELTANORCaptionlabelPosition
        Public Property AssociateLabelText As String
        Public Property BackColorOnUnEditable As Color
        Public Property Editable As Boolean = True
        Public Property GrowOnGotFocus As Boolean
        Public Property GrowToFit As TELTANORControlGrowToFitSpecs
        Public Property HasAssociateLabel As Boolean
        Public Property IsMasterFile As Boolean
    End Class

    Public Class TELTANORLabel
        Inherits Label
        Public Property BorderColor As Color
        Public Property BorderDashStyle As Drawing2D.DashStyle
        Public Property BorderWidth As Single
        Public Property OnFocusForeColor As Color
        Public Property WillDrawBorder As Boolean
    End Class

    ''' <summary>A date picker that can be blank: ClearDate unticks it, and DateOnScreen is then the zero date.</summary>
    Public Class TELTANORDateTimePicker2
        Inherits DateTimePicker
        Public Property AssociateLabel As Label
        Public Property AssociateLabelAutoSize As Boolean
        Public Property AssociateLabelHighlightOnFocus As Boolean
        Public Property AssociateLabelPadding As Integer
        Public Property AssociateLabelPosition As TELTANORCaptionlabelPosition
        Public Property AssociateLabelText As String
        Public Property BackColorOnUnEditable As Color
        Public Property ChangeBackColorOnFocus As Boolean
        Public Property DateOnError As TELTANORDateOnErrorSpecs
        Public Property DateTimeFormat As TELTANORDateTimeFormat
        Public Property HasAssociateLabel As Boolean
        Public Property Style As TELTANORDatePickerStyle

        Public Property Editable As Boolean
            Get
                Return Enabled
            End Get
            Set(ByVal value As Boolean)
                Enabled = value
            End Set
        End Property

        Public Shadows Property Value As Date
            Get
                Return MyBase.Value
            End Get
            Set(ByVal v As Date)
                MyBase.Value = v
                Checked = True
            End Set
        End Property

        Public Sub ClearDate()
            Checked = False
        End Sub

        Public Property DateOnScreen As Date
            Get
                If ShowCheckBox AndAlso Not Checked Then Return TELTANORNetBase.TELTANORGlobal.ZeroDate
                Return MyBase.Value.Date
            End Get
            Set(ByVal v As Date)
                If TELTANORNetBase.isZeroDate(v) Then ClearDate() Else Value = v
            End Set
        End Property

        Public Sub New()
            ShowCheckBox = True
        End Sub
    End Class

    Public Class TELTANORGridNET
        Inherits DataGridView
        Public Enum GridColumnType
            NoColumns
        End Enum
        Public Property AllowAddNew As Boolean
        Public Property AutoTabInReadOnlyCell As Boolean
        Public Property ChangeCellOnRightClick As Boolean
        Public Property ColumnType As GridColumnType
        Public Property Editable As Boolean
        Public Property FileSaveLocation As String
        Public Property GlobalGLDSYSDistrict As Object
        Public Property GridBold As Boolean
        Public Property GridFont As Font
        Public Property GrowingCombo As Boolean
        Public Property HeaderBold As Boolean
        Public Property HeaderFont As Font
        Public Property ImportAllowFixedLengthFile As Boolean
        Public Property ImportAppendData As Boolean
        Public Property ImportBypassRowsWithDuplicateData As Boolean
        Public Property ImportColumns As Long
        Public Property ImportFileLocation As String
        Public Property ImportFixedLengthFileFilter As String
        Public Property ImportFixedLengthFileFilterCol As Integer
        Public Property ImportMaximumRows As Long
        Public Property ImportProcessEveryAcctLine As Boolean
        Public Property ImportRemoveHeader As Boolean
        Public Property ImportReturnFixedLengthFileRow As Boolean
        Public Property InterceptTabs As Boolean
        Public Property JustCalculateNoOfPages As Boolean
        Public Property Persistence As Boolean
        Public Property PresetNewAccountClassColumnWithWildCards As Boolean
        Public Property ProcessBackTabKeyPressed As Boolean
        Public Property RowHeight As Short
        Public Property SmartCombo As Boolean
        Public Property WordWrap As Boolean
    End Class

End Namespace

Namespace Controls

    ''' <summary>Puts a status strip with the asked-for panels at the bottom of a form.</summary>
    Public Class TELTANORStatusStripManager
        Private ReadOnly _form As Form
        Private ReadOnly _strip As New StatusStrip
        Private _userSec As ToolStripStatusLabel

        Public Sub New(ByVal form As Form)
            _form = form
        End Sub

        Public Sub SetUpStatusStrips(ByVal isApplicStatusStrip As Boolean, ByVal isSelectTabStatusStrip As Boolean,
                                     ByVal isConnectionStatusStrip As Boolean, ByVal isFieldStatusStrip As Boolean,
                                     ByVal isEntryStatusStrip As Boolean, ByVal isDistrictStatusStrip As Boolean,
                                     ByVal isUserIDStatusStrip As Boolean, ByVal isUserSecStatusStrip As Boolean,
                                     ByVal isSpringStatusStrip As Boolean, ByVal applicStatusStripMode As TELTANORStatusStripMode,
                                     ByVal formMode As DATA_FORM_MODE)
            If isApplicStatusStrip Then AddPanel("Applic", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName & " " & _form.GetType.Assembly.GetName.Version.ToString)
            If isConnectionStatusStrip Then AddPanel("Connection", "Server: " & TELTANORNetBase.TELTANORClass.Server)
            If isDistrictStatusStrip Then AddPanel("District", "Dist: " & TELTANORNetBase.TELTANORClass.UserDiNo & " Yr: " & TELTANORNetBase.TELTANORClass.UserYear)
            If isUserIDStatusStrip Then AddPanel("UserID", TELTANORNetBase.TELTANORClass.UserName)
            If isUserSecStatusStrip Then _userSec = AddPanel("UserSec", "")
            If isSpringStatusStrip Then AddPanel("Spring", "").Spring = True
            _strip.Dock = DockStyle.Bottom
            _form.Controls.Add(_strip)
        End Sub

        Private Function AddPanel(ByVal name As String, ByVal text As String) As ToolStripStatusLabel
            Dim l As New ToolStripStatusLabel(text) With {.Name = "tssl" & name, .BorderSides = ToolStripStatusLabelBorderSides.All}
            _strip.Items.Add(l)
            Return l
        End Function

        Public Sub setUsersecString(ByVal usersec As String)
            If _userSec IsNot Nothing Then _userSec.Text = usersec
        End Sub
    End Class

End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurgerSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public fields hold each setting as a plain value, apart from the controls below. Every Byte
    ''' field spans 0 to 255, so any value copied into one must fit that range.
    ''' </summary>
    Public NumPurgePoints As Byte
    Public SetDate As DateTime
    Public StrDoW As String
    ''' <summary>
    ''' Minutes and Hours are plain Bytes. The type allows values up to 255, so any tighter limit
    ''' such as 59 or 23 has to be kept by the code that fills them. Under Visual Basic's default
    ''' overflow checking, converting a value above 255 or below zero into a Byte raises
    ''' OverflowException rather than wrapping.
    ''' </summary>
    Public Minutes As Byte
    Public Hours As Byte
    ''' <summary>
    ''' DoW and DoM are stored as bare numbers with no checking in this class, so only the code that
    ''' writes them keeps them within a valid day range.
    ''' </summary>
    Public DoW As Byte
    Public DoM As Byte
    ''' <summary>
    ''' A Byte holds 0 to 255, so a four-digit year such as 2024 cannot be stored here. Only a
    ''' shorter year form fits.
    ''' </summary>
    Public Year As Byte
    ''' <summary>
    ''' Month is numeric while StrMonth is a String. StrDoW and DoW form a similar pair. Nothing in
    ''' this class ties either pair together, so code that sets one field must set its partner
    ''' itself.
    ''' </summary>
    Public Month As Byte
    ''' <summary>
    ''' TimeFormat, DateFormat, TempScale, PurgeType, Baud and Parity are Bytes rather than enum
    ''' types. A radio button choice has to be encoded as a small number before it can be stored in
    ''' one of them.
    ''' </summary>
    Public TimeFormat As Byte
    Public DateFormat As Byte
    Public TempScale As Byte
    Public PurgeType As Byte
    Public Baud As Byte
    Public Parity As Byte
    ''' <summary>
    ''' BacklightPct and ContrastPct are Bytes. NumericUpDown.Value is a Decimal, so copying it into
    ''' these fields needs a narrowing conversion such as CByte. That conversion rounds halves to
    ''' even, so 42.5 becomes 42 and 43.5 becomes 44.
    ''' </summary>
    Public BacklightPct As Byte
    Public ContrastPct As Byte
    ''' <summary>
    ''' This is signed (-128 to 127) so the offset can be negative. It is the only signed byte among
    ''' the settings.
    ''' </summary>
    Public TempOffset As SByte
    ''' <summary>
    ''' These two are Integer rather than Byte, so the pressure range limits are not capped at 255.
    ''' </summary>
    Public PressMax As Integer
    ''' <summary>
    ''' Filling PressMin or PressMax from a NumericUpDown also narrows a Decimal, here to Integer.
    ''' CInt rounds the same way, so 12.5 becomes 12 and 13.5 becomes 14.
    ''' </summary>
    Public PressMin As Integer
    ''' <summary>
    ''' One place for each of the form's twenty purge point combo boxes, and each duration must
    ''' still fit in a byte (0 to 255).
    ''' </summary>
    Public PurgeTime(19) As Byte
    Public StrMonth As String
    ''' <summary>
    ''' StartHours and StartMins, and likewise StopHours and StopMins, split one time of day into
    ''' two Bytes. A picker value of 14:05 would be stored as 14 in the hours field and 5 in the
    ''' minutes field, read through DateTime's Hour and Minute properties.
    ''' </summary>
    Public StartMins As Byte
    Public StartHours As Byte
    Public StopMins As Byte
    Public StopHours As Byte

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field lets a method with a Handles clause for it receive that
    ''' control's events. Assigning a different control to the field moves those handlers onto the
    ''' new control. Friend access lets other code in the same assembly reach these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents rbAMPM As System.Windows.Forms.RadioButton
    Friend WithEvents rbMilitary As System.Windows.Forms.RadioButton
    Friend WithEvents grpTimeFormat As System.Windows.Forms.GroupBox
    Friend WithEvents grpDateFormat As System.Windows.Forms.GroupBox
    Friend WithEvents rbMMDDYY As System.Windows.Forms.RadioButton
    Friend WithEvents rbDDMMYY As System.Windows.Forms.RadioButton
    Friend WithEvents rbDDMONYY As System.Windows.Forms.RadioButton
    Friend WithEvents rbMONDDYY As System.Windows.Forms.RadioButton
    Friend WithEvents grpBaud As System.Windows.Forms.GroupBox
    Friend WithEvents rb19200 As System.Windows.Forms.RadioButton
    Friend WithEvents rb9600 As System.Windows.Forms.RadioButton
    Friend WithEvents grpParity As System.Windows.Forms.GroupBox
    Friend WithEvents rbEven As System.Windows.Forms.RadioButton
    Friend WithEvents rbOdd As System.Windows.Forms.RadioButton
    Friend WithEvents grpUnits As System.Windows.Forms.GroupBox
    Friend WithEvents rbEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents rbMetric As System.Windows.Forms.RadioButton
    Friend WithEvents lblBacklightPct As System.Windows.Forms.Label
    Friend WithEvents lblContrastPct As System.Windows.Forms.Label
    Friend WithEvents lblPressureSensorMin As System.Windows.Forms.Label
    Friend WithEvents lblPressureSensorMax As System.Windows.Forms.Label
    Friend WithEvents lblTemperatureOffset As System.Windows.Forms.Label
    Friend WithEvents lblNumPurgePts As System.Windows.Forms.Label
    Friend WithEvents lblPurgePt1Time As System.Windows.Forms.Label
    ''' <summary>
    ''' nudPurgePoints yields a Decimal, so storing its value in the NumPurgePoints Byte requires a
    ''' narrowing conversion.
    ''' </summary>
    Friend WithEvents nudPurgePoints As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The twenty purge point combo boxes are separate named fields, not an array, so moving their
    ''' values into PurgeTime means addressing each one by name. PurgeTime is zero-based, so point n
    ''' sits at index n - 1; point 20, for example, lands at index 19.
    ''' </summary>
    Friend WithEvents cmbPurgePt1Time As System.Windows.Forms.ComboBox
    Friend WithEvents nudBacklightPct As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudContrastPct As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPressureMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPressureMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTempOffset As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A DateTimePicker's Value is a DateTime, the same type as SetDate, so the two can be assigned
    ''' to each other without any conversion.
    ''' </summary>
    Friend WithEvents dtpCurrentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbPurgePt2Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt2Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt4Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt4Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt3Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt3Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt6Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt6Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt5Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt5Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt8Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt8Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt7Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt7Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt10Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt10Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt9Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt9Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt20Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt20Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt19Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt19Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt18Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt18Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt17Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt17Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt16Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt16Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt15Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt15Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt14Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt14Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt13Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt13Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt12Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt12Time As System.Windows.Forms.Label
    Friend WithEvents cmbPurgePt11Time As System.Windows.Forms.ComboBox
    Friend WithEvents lblPurgePt11Time As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents btnSetDateTimeCurrent As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents btnSetDateTime As System.Windows.Forms.Button
    Friend WithEvents grpPurgePointSetup As System.Windows.Forms.GroupBox
    Friend WithEvents grpDateTime As System.Windows.Forms.GroupBox
    Friend WithEvents grpLanguage As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' There are six language buttons, counting rbChinese at the end of this list. rbEnglishLang is
    ''' a different control from rbEnglish, which is declared among the units options.
    ''' </summary>
    Friend WithEvents rbGerman As System.Windows.Forms.RadioButton
    Friend WithEvents rbPortuguese As System.Windows.Forms.RadioButton
    Friend WithEvents rbSpanish As System.Windows.Forms.RadioButton
    Friend WithEvents rbFrench As System.Windows.Forms.RadioButton
    Friend WithEvents rbEnglishLang As System.Windows.Forms.RadioButton
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents lblStopTime As System.Windows.Forms.Label
    Friend WithEvents grpTimeBasedTimes As System.Windows.Forms.GroupBox
    Friend WithEvents grpPurgerMode As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' In Windows Forms, RadioButtons that share one parent container check exclusively, so among
    ''' the three mode buttons only one stays checked within a shared container.
    ''' </summary>
    Friend WithEvents rbTimeBasedMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbManualMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbAutoMode As System.Windows.Forms.RadioButton
    Friend WithEvents dtpStartTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSetTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStopTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSetDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDoW As System.Windows.Forms.Label
    Friend WithEvents lblSetDateTime As System.Windows.Forms.Label
    Friend WithEvents lblControllerTime As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread. Its handler can therefore update
    ''' controls directly, but a slow handler freezes the form while it runs.
    ''' </summary>
    Friend WithEvents CurrentTimeReadTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' pbProcessing and lblProcessing are plain controls. They show nothing until code sets their
    ''' Value, Text or visibility.
    ''' </summary>
    Friend WithEvents pbProcessing As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProcessing As System.Windows.Forms.Label
    Friend WithEvents rbChinese As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' A Dim at class level declares a Private field. A Boolean starts as False when the form is
    ''' created, so this flag reads False until code sets it.
    ''' </summary>
    Dim CurrentTimeReadComplete As Boolean

End Class

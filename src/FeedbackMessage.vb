' Builds a feedback or error-report message and either opens it as a mailto link in the default
' mail handler or copies it to the clipboard. CreateFeedbackMessage first sets the shared newline
' and settings-title fields, then joins greeting, exception, system and settings sections that all
' read those fields. The email form percent-encodes line breaks and the exception summary so the
' whole text survives as a URI body. System details come from a WMI helper, the screen list and
' the application settings, and exception data comes from the module-wide AppError object.
Imports System.Management
Imports System.Windows.Forms

Module FeedbackMessage

    ''' <summary>
    ''' Shared by every section builder; it holds whatever SetNewLine last chose, so building any
    ''' section before SetNewLine runs joins the lines with an unset value.
    ''' </summary>
    Private newline As String
    Private appSettingTitle As String
    ''' <summary>
    ''' Holds the most recently recorded exception; until NewException is called it reports an empty
    ''' message and details and DateTime.MinValue as the time.
    ''' </summary>
    Public AppError As New ApplicationExceptionObject
    Private objWMI As SystemInfoWMI = New SystemInfoWMI

    Private ReadOnly Property EmailGreetingFeedback() As String
        Get
            ' The whole string becomes a mailto URI, so every part joined here must already be
            ' URI-safe; that is why newline is percent-encoded in the email case.
            Return "mailto:support@mail.example?subject=Feedback for Calculatina Application&" &
                "body=" &
                "안녕하세요? 계산쟁이 (Calculatina) 응용 프로그램에 대해 추가 기능 제안 또는 오류 보고 및 문의 사항이 있습니다." &
                newline & newline &
                "[ 이 곳에 오류가 발생한 경위에 대한 세부 과정과 내용 혹은 추가 기능 제안 사항을 구체적으로 기입해 주세요. ]" &
                newline & newline &
                "감사합니다. :)" &
                newline & newline & newline
        End Get
    End Property

    Private ReadOnly Property EmailGreetingException() As String
        Get
            Return "mailto:support@mail.example?subject=Feedback for Calculatina Application&" &
                "body=" &
                "안녕하세요? 계산쟁이 (Calculatina) 응용 프로그램에 대해 추가 기능 제안 또는 오류 보고 및 문의 사항이 있습니다." &
                newline & newline &
                "[ 이 곳에 오류가 발생한 경위에 대한 세부 과정과 내용을 기입해 주세요. ]" &
                newline & newline &
                "감사합니다. :)" &
                newline & newline & newline
        End Get
    End Property

    Private Function ErrorException(isEmail As Boolean)
        ' isEmail picks a short summary (the escaped message) for the mail body and the full
        ' details text for the clipboard.
        Return "< 예외 발생 시각 >" & newline &
            AppError.Time & newline & newline &
            If(isEmail = True, "< 예외 오류 요약 >" & newline & Uri.EscapeDataString(AppError.Message.Replace("""""", "˝˝")),
            "< 예외 오류 정보 >" & newline & AppError.Details) & newline & newline &
            "< 로그 기록 시각 >" & newline &
            DateTime.Now & newline & newline
    End Function

    Private ReadOnly Property ComputerInfo() As String
        Get
            Return "< 시스템 세부 정보 >" & newline &
                "컴퓨터 이름 : " & objWMI.ComputerName & newline &
                "시스템 제조 업체 : " & objWMI.Manufacturer & newline &
                "시스템 모델 : " & objWMI.Model & newline &
                "운영체제 : " & objWMI.OsName & newline &
                "운영체제 버전 : " & objWMI.OsVersion & newline &
                "응용 프로그램 버전 : " & Application.ProductVersion & newline &
                "시스템 종류 : " & objWMI.SystemType & newline &
                "프로세서 : " & objWMI.CPUName & newline &
                "프로세서 코어 : " & objWMI.NumberOfCores & newline &
                "논리 프로세서 : " & objWMI.NumberOfLogicalProcessors & newline &
                "프로세서 최대 속도 : " & objWMI.MaxClockSpeed & " GHz" & newline &
                ScreenBounds(newline) &
                "화면 DPI : " & dpicalc(MainForm, 96).ToString & newline &
                "총 가상 메모리: " & objWMI.TotalPhysicalMemory & " MB" & newline &
                "Windows 설치 경로 : " & objWMI.WindowsDirectory & newline & newline
        End Get
    End Property

    Private ReadOnly Property SettingsInfo() As String
        Get
            Return appSettingTitle & newline &
                "New Version Check : " & My.Settings.AutoUpdate.ToString() & newline & newline
        End Get
    End Property

    Private Sub SetAppSettingTitle(isEmail As Boolean)
        appSettingTitle = If(isEmail, "< 앱 설정 정보 >", "< 앱 설정 세부 정보 >")
    End Sub

    Private Sub SetNewLine(isEmail As Boolean)
        ' "%0D%0A" is CR LF in percent-encoding, so line breaks survive inside the URI body; the
        ' clipboard gets a real line break instead.
        newline = If(isEmail, "%0D%0A", vbNewLine)
    End Sub

    Private Function ScreenBounds(strNewline As String) As String
        Dim i As Integer = 0

        Dim output As String = String.Empty

        ' Screens are numbered from 1 in AllScreens order; with two 1920×1080 monitors where the
        ' second is primary, the second line reads "화면 해상도2 (기본) : 1920 × 1080". With no screens
        ' it returns an empty string.
        For Each scrn As Screen In Screen.AllScreens
            i += 1

            Dim screenInfo As String = String.Format("화면 해상도{0}{1} : {2} × {3}{4}", _
                i, _
                If(scrn.Primary, " (기본)", String.Empty), _
                scrn.Bounds.Width, _
                scrn.Bounds.Height, _
                strNewline)

            output = output & screenInfo
        Next

        Return output
    End Function

    Public Sub CreateFeedbackMessage(_contactMethod As ContactMethod, _contactType As ContactType)
        ' The enum is passed to Boolean parameters: Email (1) becomes True and Clipboard (0)
        ' becomes False. Both setters must run before any section property is read.
        SetAppSettingTitle(_contactMethod)
        SetNewLine(_contactMethod)

        If _contactMethod = ContactMethod.Email Then
            ' Process.Start with a mailto string opens the system's default mail handler with the
            ' subject and body filled in.
            Process.Start(If(_contactType = ContactType.Exception,
                   EmailGreetingException & ErrorException(True),
                   EmailGreetingFeedback) & ComputerInfo & SettingsInfo)
        Else
            ' The clipboard text always includes the exception section, whatever _contactType is.
            Clipboard.SetText(ErrorException(False) & ComputerInfo & SettingsInfo)
        End If
    End Sub

    Public Enum ContactMethod
        Clipboard
        Email
    End Enum
    Public Enum ContactType
        Exception
        Feedback
    End Enum
    Public Class ApplicationExceptionObject
        Private errorMessage As String
        Private errorDetails As String
        Private errorTime As DateTime

        ''' <summary>
        ''' The defaults keep the string joins in ErrorException working before any exception has
        ''' been recorded.
        ''' </summary>
        Public Sub New()
            errorMessage = String.Empty
            errorDetails = String.Empty
            errorTime = DateTime.MinValue
        End Sub

        Public Sub NewException(_message As String, _details As String, _time As DateTime)
            errorMessage = _message
            errorDetails = _details
            errorTime = _time
        End Sub

        Public ReadOnly Property Message() As String
            Get
                Return errorMessage
            End Get
        End Property

        Public ReadOnly Property Details() As String
            Get
                Return errorDetails
            End Get
        End Property

        Public ReadOnly Property Time() As DateTime
            Get
                Return errorTime
            End Get
        End Property
    End Class
End Module

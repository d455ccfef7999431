Imports System.Windows.Forms
Imports System.Runtime.CompilerServices
Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports Microsoft.Win32


Partial Public Class SplashScreen
    Private quavetiagrey As Color = ColorTranslator.FromHtml("#444349")
    Private quavetiagreen As Color = ColorTranslator.FromHtml("#0d8a2e")

#Region "Fields"

    Private m_dblOpacityIncrement As Double = 0.05
    Private m_dblOpacityDecrement As Double = 0.08
    Private Const TIMER_INTERVAL As Integer = 50

    ''' <summary>
    ''' The status is Shared so it can be set before the splash form exists.
    ''' </summary>
    Private Shared ms_sStatus As String

    Private m_dblCompletionFraction As Double = 0F
    Private m_rProgress As Rectangle
    Private m_dblLastCompletionFraction As Double = 0F
    Private m_dblPBIncrementPerTimerInterval As Double = 0.015
    Private m_bFirstLaunch As Boolean = False

    Private m_dtStart As DateTime
    Private m_bDTSet As Boolean = False
    Private m_iIndex As Integer = 1
    Private m_iActualTicks As Integer = 0
    Private m_alPreviousCompletionFraction As ArrayList
    Private m_alActualTimes As New ArrayList

#End Region

#Region "Constants"

    Private Const REG_KEY_INITIALIZATION As String = "Initialization"
    Private Const REGVALUE_PB_MILISECOND_INCREMENT As String = "Increment"
    Private Const REGVALUE_PB_PERCENTS As String = "Percents"


    Private Const REGVALUE_KWH As String = "KWHTOTAL"
    Private Const REGVALUE_CARBON As String = "CARBONTOTAL"
    Private Const REGVALUE_EURO As String = "EUROTOTAL"


#End Region

#Region "Start/Stop"

    Public Sub New()
        ' Required by Windows Form Designer
        InitializeComponent()

        ' Make the form initially transparent
        Opacity = 0D

        ' Set the timer to start fading in
        timer1.Interval = TIMER_INTERVAL
        timer1.Start()

        ' Set the timer for the timer Max time
        timerMaxTime.Interval = 500
        ' The designer interval of 1000 is replaced with 500, and the tick count restarts at zero.
        TimeDisplayed = 0
        timerMaxTime.Enabled = True

        ' Ticks only arrive through the message loop started by Application.Run, so attaching the
        ' handler after Start loses none.
        AddHandler timer1.Tick, AddressOf timer1_Tick
    End Sub

    ' A static (Shared) reference to the instance of this form
    Private Shared ms_frmSplash As SplashScreen = Nothing
    Private Shared ms_oThread As Threading.Thread = Nothing

    ''' <summary>
    ''' A static (Shared) method to Start the SplashScreen
    ''' From the main thread.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub ShowSplashScreen()
        ' Make sure it's only launched once.
        If ms_frmSplash IsNot Nothing Then Return
        ms_oThread = New Threading.Thread(New Threading.ThreadStart(AddressOf SplashScreen.ShowForm))
        ms_oThread.IsBackground = True
        ' WinForms needs an STA thread, and the apartment must be set before Start. IsBackground
        ' keeps this thread from holding the process open.
        ms_oThread.ApartmentState = Threading.ApartmentState.STA
        ms_oThread.Start()
    End Sub

    '''' <summary>
    '''' A property returning the splash screen instance
    '''' </summary>
    Public Shared ReadOnly Property SplashForm() As SplashScreen
        Get
            Return ms_frmSplash
        End Get
    End Property

    ''' <summary>
    ''' A private entry point for the thread
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub ShowForm()
        ' This is assigned on the splash thread, not in ShowSplashScreen. Until it runs,
        ' SplashForm returns Nothing and status calls only store the text.
        ms_frmSplash = New SplashScreen
        ' The message loop runs on this thread until the form closes, so every handler of this
        ' form runs here.
        Application.Run(ms_frmSplash)
    End Sub

    ''' <summary>
    ''' A static (Shared) method closing the SplashScreen
    ''' From the main thread
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub CloseForm()
        'Following lines is added for to make layered transparency work
        If ms_frmSplash IsNot Nothing AndAlso ms_frmSplash.IsDisposed = False Then
            ' The form is not closed here. Only the opacity step changes sign, from 0.05 to -0.08,
            ' so closing follows from whatever applies this field on each timer1 tick.
            ms_frmSplash.m_dblOpacityIncrement = -ms_frmSplash.m_dblOpacityDecrement
        End If


        ' Both references are cleared at once, so from here on SplashForm returns Nothing,
        ' SetStatus only stores text, and ShowSplashScreen may start a new thread.
        ms_oThread = Nothing  ' we do not need these things anymore as the
        ms_frmSplash = Nothing  ' thread will close as soon as the form is closed
    End Sub

    ''' <summary>
    ''' Updates the status text.
    ''' </summary>
    ''' <param name="newStatus">The new status</param>
    ''' <remarks></remarks>
    Public Shared Sub SetStatus(ByVal newStatus As String)
        SetStatus(newStatus, True)
    End Sub

    ''' <summary>
    ''' Updates the status text.
    ''' </summary>
    ''' <param name="newStatus">The new status</param>
    ''' <param name="setReference">Whether to increment the internal count of
    ''' steps to complete</param>
    ''' <remarks></remarks>
    Public Shared Sub SetStatus(ByVal newStatus As String, _
                                ByVal setReference As Boolean)
        ms_sStatus = newStatus
        If ms_frmSplash Is Nothing Then Return
        If setReference Then ms_frmSplash.SetReferenceInternal()
    End Sub

    ''' <summary>
    ''' Sets a reference at this point.  In a prior run, it will be sure 
    ''' that this point had at least been hit before the termination point.
    '''   Forward progress will be given based on how far we have previously
    '''   gone to termination.
    '''    Time lapsed between reference points will be recorded and used for 
    '''     incrementation during the progress bar during the next runtime.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub SetReferencePoint()
        If ms_frmSplash Is Nothing Then Return
        ms_frmSplash.SetReferenceInternal()
    End Sub

    ''' <summary>
    ''' Sets a reference at this point.  In a prior run, it will be sure that
    ''' this point had at least been hit before the termination point.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetReferenceInternal()
        ' The clock starts and the registry is read only at the first reference point. Every time
        ' recorded afterwards is relative to that call.
        If m_bDTSet = False Then
            m_bDTSet = True
            m_dtStart = DateTime.Now

            ' Read the values of initialization and whether this is the first
            ' time running.
            Call ReadIncrements()
        End If

        ' record elapsed time at this point
        Dim nElapsedNow As Double = ElapsedMilliSeconds()
        m_alActualTimes.Add(nElapsedNow)

        ' Record last completion fraction
        m_dblLastCompletionFraction = m_dblCompletionFraction

        ' This needs stored fractions, and m_iIndex must be positive and below their count. With
        ' m_iIndex 1 and three stored entries the value is the second stored fraction. Any positive
        ' index outside that range gives 1, and zero or a negative index gives 0.
        If (Not m_alPreviousCompletionFraction Is Nothing) AndAlso m_iIndex < m_alPreviousCompletionFraction.Count AndAlso m_iIndex > 0 Then
            ' we know what the answer is
            m_dblCompletionFraction = CDbl(m_alPreviousCompletionFraction(m_iIndex))
        Else
            If m_iIndex > 0 Then
                ' This is the last time
                m_dblCompletionFraction = 1
            Else
                ' Nothing
                m_dblCompletionFraction = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gives the elapsed time in milliseconds since the start of splash screen
    ''' </summary>
    ''' <returns>the elapsed time in milliseconds</returns>
    ''' <remarks></remarks>
    Private Function ElapsedMilliSeconds() As Double
        Dim time As System.TimeSpan = DateTime.Now() - m_dtStart
        Return time.TotalMilliseconds
    End Function

    ''' <summary>
    ''' Reads the timer increments and completion fraction from the registry
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReadIncrements()
        Try
            ' On a read failure this returns String.Empty, which fails TryParse, so both paths
            ' fall back to 0.0015. Either way the initial 0.015 is overwritten.
            Dim stMilisecondIncrements As String = RegistryAccessInfo.GetStringRegistryValue(REGVALUE_PB_MILISECOND_INCREMENT, "0.0015")
            Dim nMiliseconds As Double
            If Double.TryParse(stMilisecondIncrements, NumberStyles.Float, NumberFormatInfo.InvariantInfo, nMiliseconds) Then
                m_dblPBIncrementPerTimerInterval = nMiliseconds
            Else
                m_dblPBIncrementPerTimerInterval = 0.0015
            End If

            ' An empty value, including one caused by a read failure, marks a first launch.
            Dim stTriggerPoints As String = RegistryAccessInfo.GetStringRegistryValue(REGVALUE_PB_PERCENTS, "")

            If stTriggerPoints <> "" Then
                'find the next unspecified tick
                Dim stCounts() As String = stTriggerPoints.Split()


                ' Store this for later use
                m_alPreviousCompletionFraction = New ArrayList
                ' Split() breaks on whitespace. The trailing space written by StoreIncrements adds
                ' an empty last entry, which fails to parse and is stored as 1.0. For example, "0
                ' 0.4 1 " gives {0, 0.4, 1, 1.0}.
                For i As Integer = 0 To stCounts.Length - 1
                    Dim nCount As Double
                    If Double.TryParse(stCounts(i), NumberStyles.Float, NumberFormatInfo.InvariantInfo, nCount) Then
                        m_alPreviousCompletionFraction.Add(nCount)
                    Else
                        m_alPreviousCompletionFraction.Add(1.0)
                    End If
                Next

            Else
                ' this technically should not be be possible, the value for this
                ' entry will be set at the end of the first splash
                m_bFirstLaunch = True

            End If

        Catch e As Exception
            ' Default values are probably best
        End Try
        
    End Sub

    ''' <summary>
    ''' Stores the timer increments amount and completion fraction in
    ''' the registry
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub StoreIncrements()
        Try
            Dim stDblArray As String = ""
            Dim nElapsedTotal As Double = ElapsedMilliSeconds()
            For i As Integer = 0 To m_alActualTimes.Count - 1
                ' Each time is stored as a share of the total. Times of 0, 800 and 2000 ms against
                ' a 2000 ms total give "0 0.4 1 ". Invariant formatting matches the invariant
                ' parsing in ReadIncrements.
                stDblArray &= (CDbl(m_alActualTimes(i)) / nElapsedTotal).ToString("0.####", NumberFormatInfo.InvariantInfo) & " "
            Next

            RegistryAccessInfo.SetStringRegistryValue(REGVALUE_PB_PERCENTS, stDblArray)

            ' Set the increment per timer tick
            m_dblPBIncrementPerTimerInterval = 1.0 / m_iActualTicks
            RegistryAccessInfo.SetStringRegistryValue(REGVALUE_PB_MILISECOND_INCREMENT, m_dblPBIncrementPerTimerInterval.ToString("#.000000", NumberFormatInfo.InvariantInfo))

        Catch e As Exception
            ' Any failures here can be ignored.
        End Try
    End Sub

    Private Sub pnlStatus_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Try
            If pnlStatus.Width > 0 AndAlso pnlStatus.Height > 0 Then
                If m_bFirstLaunch = False Then
                    If e.ClipRectangle.Width > 0 Then
                        If m_iActualTicks > 1 Then
                            ' Drawing requires a strictly positive X and Y, so a progress
                            ' rectangle starting at 0 is never painted.
                            If m_rProgress.Width > 0 AndAlso m_rProgress.Height > 0 AndAlso m_rProgress.X > 0 AndAlso m_rProgress.Y > 0 Then

                                Using brush As New LinearGradientBrush(m_rProgress, quavetiagrey, quavetiagreen, LinearGradientMode.Horizontal)
                                    e.Graphics.FillRectangle(brush, m_rProgress)
                                End Using
                            End If
                        End If
                    End If
                End If
            End If
        Catch er As Exception

        End Try
    End Sub

    Private Sub SplashScreen_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        ' Adds the capability to manually close the splash screen,
        ' in case there is a problem in the loading code.
        CloseForm()
    End Sub

    ''' <summary>
    ''' The attribute goes with the P/Invoke call to CreateRoundRectRgn made in this handler.
    ''' </summary>
    <System.Security.SecuritySafeCritical> _
    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' These culture settings affect only the splash thread.
            Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
            Threading.Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture

            ' The region is 10 px smaller than the form, so for a 435x236 client the region is
            ' 425x226 with 10 px rounded corners. The guard skips a zero-size region.
            If System.Math.Abs(Me.Width - 10) > 0 AndAlso System.Math.Abs(Me.Height - 10) > 0 Then
                Dim hRgn As IntPtr = CreateRoundRectRgn(0, 0, System.Math.Abs(Me.Width - 10), System.Math.Abs(Me.Height - 10), 20, 20)
                Me.Region = Region.FromHrgn(hRgn) 'round the form edges
                ' The Region holds a copy, so the native region is deleted.
                DeleteObject(hRgn)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the opacity step: a fade in, or a fade out once CloseForm has made the step
    ''' negative. Fade-in ticks are counted for StoreIncrements; when the fade out reaches zero the
    ''' increments are stored and the form closes.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As EventArgs)
        If m_dblOpacityIncrement > 0 Then
            m_iActualTicks += 1
            If Opacity < 1 Then Opacity += m_dblOpacityIncrement
        ElseIf Opacity > 0 Then
            Opacity += m_dblOpacityIncrement
        Else
            timer1.Stop()
            StoreIncrements()
            Close()
        End If
        If lblStatus.Text <> ms_sStatus Then lblStatus.Text = ms_sStatus
    End Sub

    Dim TimeDisplayed As Integer

    Private Sub timerMaxTime_Tick(sender As Object, e As EventArgs) Handles timerMaxTime.Tick
        TimeDisplayed += 1
        ' timerMaxTime runs every 500 ms (the constructor replaces the designer's 1000), so the
        ' tenth tick closes the splash after about 5 seconds. Ticks 1 to 9 raise the bar to 9,
        ' which stays under the designer Maximum of 10.
        If TimeDisplayed > 9 Then
            timerMaxTime.Enabled = False
            Try
                SplashScreen.CloseForm()
            Catch ex As Exception
            End Try

        Else
            pgbStatus.Value += 1
        End If
    End Sub

    <DllImport("Gdi32.dll", EntryPoint:="CreateRoundRectRgn")> _
    Private Shared Function CreateRoundRectRgn(ByVal nLeftRect As Integer, ByVal nTopRect As Integer, ByVal nRightRect As Integer, ByVal nBottomRect As Integer, ByVal nWidthEllipse As Integer, ByVal nHeightEllipse As Integer) As IntPtr
    End Function

    <DllImport("Gdi32.dll", EntryPoint:="DeleteObject")> _
    Private Shared Function DeleteObject(ByVal hObject As IntPtr) As Boolean
    End Function

#End Region
End Class
Public Class RegistryAccessInfo

#Region "Constants"

    Private Const SOFTWARE_KEY As String = "Software"
    Private Const COMPANY_NAME As String = "QuaveTia"
    Private Const APPLICATION_NAME As String = "Totals"

#End Region

    ''' <summary>
    ''' This returns defaultValue when a key or value is missing. Any exception, including a missing
    ''' Software key, returns String.Empty instead.
    ''' </summary>
    Public Shared Function GetStringRegistryValue(ByVal key As String, ByVal defaultValue As String) As String

        Try
            Using softwareKey As RegistryKey = Registry.CurrentUser.OpenSubKey(SOFTWARE_KEY, False), companyKey As RegistryKey = softwareKey.OpenSubKey(COMPANY_NAME, False)

                If Not companyKey Is Nothing Then
                    Using appKey As RegistryKey = companyKey.OpenSubKey(APPLICATION_NAME, True)

                        If Not appKey Is Nothing Then
                            For Each stKey As String In appKey.GetValueNames
                                If stKey = key Then
                                    Return CType(appKey.GetValue(stKey), String)
                                End If
                            Next
                        End If
                    End Using
                End If
            End Using
            Return defaultValue

        Catch ex As Exception
            Return String.Empty
        End Try

    End Function

    ''' <summary>
    ''' This creates the company and application keys when absent. Every failure is silently
    ''' ignored.
    ''' </summary>
    Public Shared Sub SetStringRegistryValue(ByVal key As String, ByVal stringValue As String)
        Try
            ' Get a reference to the software key.
            'Create / open the company key
            Using softwareKey As RegistryKey = Registry.CurrentUser.OpenSubKey(SOFTWARE_KEY, True), companyKey As RegistryKey = softwareKey.CreateSubKey(COMPANY_NAME)

                If Not companyKey Is Nothing Then

                    ' Create / open the application key
                    Using applicationKey As RegistryKey = companyKey.CreateSubKey(APPLICATION_NAME)

                        If Not applicationKey Is Nothing Then

                            ' Store the info
                            applicationKey.SetValue(key, stringValue)
                        End If
                    End Using
                End If
            End Using
        Catch ex As Exception
        End Try
    End Sub

End Class

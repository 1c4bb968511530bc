' Encrypts and decrypts text with a key as the user types, passing both through a new
' classLicenseTool on each call to its EncryptMD5 and DecryptMD5 methods. The encrypt and decrypt
' panes each have a key box, and each box copies its text into the other. Any change to an input
' re-runs the matching operation. A result box then turns LightGreen if it matches a fresh
' recomputation and LightSalmon if not. Copy buttons put results on the clipboard and show a
' status message that a timer clears. The key and plain text are restored from the UI worker on
' load and saved back to it on close.
Option Compare Text

Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

Partial Public Class frmEncryptText

#Region "Variable Area"
	Private m_objLogObject As classLogging
	Private m_objUIWorkerObject As classUIWorkerObject
	Private m_objExtensionWorkerObject As ExtensionWorkerObject
	''' <summary>
	''' Declared WithEvents, so assigning it inside FormStatusCleaner connects the Tick handler
	''' below.
	''' </summary>
	Private WithEvents m_tmrFormStatusCleaner As Timer
	' Form Status Clean up timer
	Private Const mc_intFormStatusCleanUpInterval As Integer = 3
	' The value in seconds to wait and reset the form status bar
#End Region

#Region "Constructors"
	''' <summary>
	''' Because this constructor is private, code outside the class must supply all three
	''' collaborators through the Friend constructor.
	''' </summary>
	Private Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()

    End Sub
	' New	

	Friend Sub New(ByVal p_objLogObject As classLogging, ByVal p_objUIWorkerObject As classUIWorkerObject, ByVal p_objExtensionWorkerObject As ExtensionWorkerObject)

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		m_objLogObject = p_objLogObject
		m_objUIWorkerObject = p_objUIWorkerObject
		m_objExtensionWorkerObject = p_objExtensionWorkerObject

	End Sub
	' New	
#End Region

#Region "Event Area"
	Private Sub frmEncryptText_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' Only the key and the text to encrypt are saved; results and the decrypt pane's encrypted
		' input are not.
		m_objUIWorkerObject.SaveEncryptTextFormSaltValue(txtPrivateKeyEnc.Text)
		m_objUIWorkerObject.SaveEncryptTextFormTextToEncryptValue(txtTextToEncryptEnc.Text)

	End Sub
	' frmEncryptText_FormClosing
	Private Sub frmEncryptText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

		Try

			' Tooltips are set before the boxes are filled. The assignments below raise
			' TextChanged, which re-encrypts, copies the key into the decrypt pane and refreshes
			' the tooltips with real text.
			LoadToolTips_Dec()
			LoadToolTips_Enc()

			txtPrivateKeyEnc.Text = m_objUIWorkerObject.GetEncryptTextFormSaltValue()
			txtTextToEncryptEnc.Text = m_objUIWorkerObject.GetEncryptTextFormTextToEncryptValue()

		Catch ex As Exception
			LogObject.LogRuntimeError("frmEncryptText:frmEncryptText_Load", ex.ToString, ex.StackTrace)

		End Try

	End Sub
	' frmEncryptText_Load	

	Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click

		Me.Close()

    End Sub
	' OK_Button_Click
	Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyEnc.Click

		CopyToClipBoard(txtEncryptedTextEnc.Text)

	End Sub
	' btnCopy_Click

	Private Sub txtPrivateKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrivateKeyEnc.TextChanged

		' Two handlers share this event; the other copies the key and re-encrypts.
		btnClearPrivateKeyEnc.Enabled = (txtPrivateKeyEnc.Text.Length > 0)

	End Sub
	' txtPrivateKey_TextChanged
	Private Sub txtPrivateKeyEnc_TextChanged_Enc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrivateKeyEnc.TextChanged

		txtPrivateKeyDec.Text = txtPrivateKeyEnc.Text

		EncryptText()

	End Sub
	' txtPrivateKeyEnc_TextChanged_Enc
	Private Sub txtPrivateKeyDec_TextChanged_Dec(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrivateKeyDec.TextChanged

		btnClearPrivateKeyDec.Enabled = (txtPrivateKeyDec.Text.Length > 0)

		' A Text setter raises TextChanged only when the value differs, so this copying stops
		' after one round trip instead of looping.
		txtPrivateKeyEnc.Text = txtPrivateKeyDec.Text

		DecryptText()

	End Sub
	' txtPrivateKeyDec_TextChanged_Dec
	Private Sub txtTextToEncrypt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTextToEncryptEnc.TextChanged

		btnClearTextValueEnc.Enabled = (txtTextToEncryptEnc.Text.Length > 0)

		EncryptText()

	End Sub
	' txtTextToEncrypt_TextChanged

	Private Sub txtEncryptedText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEncryptedTextEnc.TextChanged

		' Runs whenever the result changes, whether set by EncryptText or edited by hand, so the
		' copy button, its tooltip and the colour stay current.
		EnableButtons()
		LoadToolTips_Enc()
		EncryptedTextColor()

	End Sub
	' txtEncryptedText_TextChanged
	Private Sub m_tmrFormStatusCleaner_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_tmrFormStatusCleaner.Tick

		Try

			' Guarded because the status strip may have no items.
			If sbMain.Items.Count > 0 Then
				sbMain.Items(0).Text = String.Empty
			End If

			' Stopping here makes the timer fire once per status message.
			FormStatusCleaner.Stop()

		Catch ex As Exception
		End Try

	End Sub
	' m_tmrFormStatusCleaner_Tick

	Private Sub btnClearPrivateKey_Click(sender As Object, e As EventArgs) Handles btnClearPrivateKeyEnc.Click, btnClearPrivateKeyDec.Click

		' Both clear buttons clear only the encrypt-pane key; the decrypt-pane key follows through
		' the copying handlers.
		txtPrivateKeyEnc.Text = ""

	End Sub
	' btnClearPrivateKey_Click
	Private Sub btnClearTextValue_Click(sender As Object, e As EventArgs) Handles btnClearTextValueEnc.Click

		txtTextToEncryptEnc.Text = ""

	End Sub
	' btnClearTextValue_Click

	Private Sub txtEncryptedTextDec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEncryptedTextDec.TextChanged

		btnClearEncryptedTextValue.Enabled = (txtEncryptedTextDec.Text.Length > 0)

		DecryptText()

	End Sub
	' txtEncryptedTextDec_TextChanged
	Private Sub btnClearEncryptedTextValue_Click(sender As Object, e As EventArgs) Handles btnClearEncryptedTextValue.Click

		txtEncryptedTextDec.Text = String.Empty

	End Sub
	' btnClearEncryptedTextValue_Click
	Private Sub btnCopyDec_Click(sender As Object, e As EventArgs) Handles btnCopyDec.Click

		CopyToClipBoard(txtDecryptedText.Text)

	End Sub
	' btnCopyDec_Click


	Private Sub txtDecryptedText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDecryptedText.TextChanged

		' DecryptedTextColor decrypts a second time to pick the colour, so each change here costs
		' two decryptions.
		btnCopyDec.Enabled = (txtDecryptedText.Text.Length > 0)

		LoadToolTips_Dec()

		DecryptedTextColor()

	End Sub
	' txtDecryptedText_TextChanged

#End Region

#Region "Property Area"
	''' <summary>
	''' Exposes the injected logger; the Catch blocks write runtime errors through it.
	''' </summary>
	Public ReadOnly Property LogObject() As classLogging
		Get
			Return m_objLogObject
		End Get
	End Property
	' LogObject

	Private ReadOnly Property FormStatusCleaner() As Timer
		Get
			' Created on first use, so a status update before any timer exists still works.
			If m_tmrFormStatusCleaner Is Nothing Then
				m_tmrFormStatusCleaner = New Timer
			End If

			Return m_tmrFormStatusCleaner
		End Get
	End Property
	' FormStatusCleaner
#End Region

#Region "Helper Area"
	Private Sub LoadToolTips_Enc()
		Dim strEncryptedText As String = String.Empty

		If txtEncryptedTextEnc.Text.Length > 0 Then
			strEncryptedText = txtEncryptedTextEnc.Text
		Else
			strEncryptedText = "the encrypted text"
		End If


		With tpMain
			' Style is reset on every call because both tooltip loaders share the tpMain
			' component.
			.IsBalloon = True
			.ToolTipIcon = ToolTipIcon.None
			.ToolTipTitle = String.Empty

			' The full result goes into the tooltip with no shortening, unlike the decrypt
			' tooltip.
			.SetToolTip(Me.btnCopyEnc, "Copy " + strEncryptedText + " to the clipboard.")

		End With

	End Sub
	' LoadToolTips_Enc
	Private Sub LoadToolTips_Dec()

		Dim strDecryptedText As String = String.Empty

		If txtDecryptedText.Text.Length > 0 Then
			strDecryptedText = txtDecryptedText.Text
		Else
			strDecryptedText = "the encrypted text"
		End If

		' Line breaks become "|" so the tooltip stays on one line.
		strDecryptedText = strDecryptedText.Replace(Environment.NewLine(), "|")

		' Text longer than 45 characters is cut to 32 plus "...", so a 50-character result shows
		' as 35 characters.
		If strDecryptedText.Length > 45 Then
			strDecryptedText = strDecryptedText.Substring(0, 32) + "..."
		End If

		With tpMain
			.IsBalloon = True
			.ToolTipIcon = ToolTipIcon.None
			.ToolTipTitle = String.Empty

			.SetToolTip(Me.btnCopyDec, "Copy " + strDecryptedText + " to the clipboard.")

		End With

	End Sub
	' LoadToolTips_Dec

	Friend Sub UpdateFormStatus(ByVal p_strText As String)

		Try

			' Stopping first restarts the countdown, so each new message gets the full three
			' seconds before Tick clears it.
			FormStatusCleaner.Stop()

			If sbMain.Items.Count > 0 Then
				sbMain.Items(0).Text = p_strText
			End If
			FormStatusCleaner.Interval = mc_intFormStatusCleanUpInterval * 1000
			FormStatusCleaner.Start()

		Catch ex As Exception
			' Do nothing at this point.
		End Try

	End Sub
	' UpdateFormStatus

	Friend Sub CopyToClipBoard(ByVal p_strText As String)

		Dim strTextToCopy As String = String.Empty

		' Empty or Nothing text skips the clipboard entirely; Clipboard.SetText rejects null or
		' empty strings.
		If Not String.IsNullOrEmpty(p_strText) Then
			' The clipboard receives the text as it is; the status line shows it with line breaks
			' replaced by "|".
			strTextToCopy = p_strText.Replace(Environment.NewLine(), "|")
			Clipboard.SetText(p_strText)

			If Not String.IsNullOrEmpty(p_strText) Then
				' Keeps the status message short: a 60-character value becomes 42 characters plus
				' "...", which is 45.
				If strTextToCopy.Length > 45 Then
					strTextToCopy = strTextToCopy.Substring(0, 42) + "..."
				End If
			End If

			UpdateFormStatus(strTextToCopy + " copied to clipboard.")

		Else
			UpdateFormStatus("Nothing to copy.")
		End If

	End Sub
	' CopyToClipBoard

	Private Sub EncryptText()

		Dim strEncryptedText As String

		' Both key and text are required; otherwise the result is emptied and greyed, which in
		' turn disables the copy button.
		If txtPrivateKeyEnc.Text.Length > 0 AndAlso _
			txtTextToEncryptEnc.Text.Length > 0 Then

			strEncryptedText = DoEncryptText(txtPrivateKeyEnc.Text, txtTextToEncryptEnc.Text)
			txtEncryptedTextEnc.Text = strEncryptedText
			txtTextToEncryptEnc.BackColor = Color.White

		Else
			txtEncryptedTextEnc.Text = ""
			txtEncryptedTextEnc.BackColor = Color.DarkGray

		End If

	End Sub
	' EncryptText
	Private Sub DecryptText()

		Dim strDecryptedText As String = String.Empty

		If txtPrivateKeyDec.Text.Length > 0 AndAlso _
			txtEncryptedTextDec.Text.Length > 0 Then

			' An empty result means DecryptMD5 returned nothing or DoDecryptText caught an
			' exception.
			strDecryptedText = DoDecryptText(txtPrivateKeyDec.Text, txtEncryptedTextDec.Text)
			If String.IsNullOrEmpty(strDecryptedText) Then
				' The placeholder never equals the empty recomputation in DecryptedTextColor, so
				' the box turns LightSalmon.
				strDecryptedText = "<invalid encrypted text>"
			End If

			txtDecryptedText.Text = strDecryptedText

		Else
			txtDecryptedText.Text = ""
			txtDecryptedText.BackColor = Color.DarkGray

		End If

	End Sub
	' DecryptText
	Private Function DoEncryptText(ByVal p_strPrivateKey As String, ByVal p_strTextToEncrypt As String) As String

		Dim strEncryptedText As String = String.Empty
		Dim objLicenseTool As classLicenseTool

		Try
			' A new tool is built per call from the shared extension worker and logger; no
			' instance is kept between calls.
			objLicenseTool = New classLicenseTool(m_objExtensionWorkerObject, m_objLogObject)
			' The text comes first and the key second, the reverse of this function's own
			' parameter order.
			strEncryptedText = objLicenseTool.EncryptMD5(p_strTextToEncrypt, p_strPrivateKey)

		Catch ex As Exception
			' Any failure is logged and reported as an empty string, which callers treat as no
			' result.
			strEncryptedText = ""
			LogObject.LogRuntimeError("frmEncryptText:DoEncryptText", ex.ToString, ex.StackTrace)

		End Try

		Return strEncryptedText

	End Function
	' DoEncryptText
	Private Function DoDecryptText(ByVal p_strPrivateKey As String, ByVal p_strEncryptedString As String) As String

		Dim strDecryptedText As String = String.Empty
		Dim objLicenseTool As classLicenseTool

		Try

			objLicenseTool = New classLicenseTool(m_objExtensionWorkerObject, m_objLogObject)
			' The encrypted string comes first and the key second, mirroring DoEncryptText.
			strDecryptedText = objLicenseTool.DecryptMD5(p_strEncryptedString, p_strPrivateKey)

		Catch ex As Exception
			strDecryptedText = ""
			LogObject.LogRuntimeError("frmEncryptText:DoDecryptText", ex.ToString, ex.StackTrace)

		End Try

		Return strDecryptedText

	End Function
	' DoDecryptText

	Private Sub EnableButtons()

		If txtEncryptedTextEnc.Text.Length > 0 Then
			btnCopyEnc.Enabled = True
		Else
			btnCopyEnc.Enabled = False
		End If

	End Sub
	' EnableButtons

	Private Sub DecryptedTextColor()

		Dim strDecryptedText As String = String.Empty

		' Decrypted Text Check
		If txtPrivateKeyDec.Text.Length > 0 AndAlso _
			txtEncryptedTextDec.Text.Length > 0 Then

			' Recomputed independently so a hand-edited result can be told apart from a fresh one.
			strDecryptedText = DoDecryptText(txtPrivateKeyDec.Text, txtEncryptedTextDec.Text)

			If txtDecryptedText.Text = String.Empty Then
				txtDecryptedText.BackColor = Color.DarkGray
			Else
				' Option Compare Text makes this comparison ignore case, so a result that differs
				' only in letter case still shows LightGreen.
				If strDecryptedText = txtDecryptedText.Text Then
					txtDecryptedText.BackColor = Color.LightGreen
				Else
					txtDecryptedText.BackColor = Color.LightSalmon
				End If
			End If
		End If

	End Sub
	' DecryptedTextColor

	Private Sub EncryptedTextColor()

		Dim strEncryptedText As String = String.Empty

		' Encrypt Text Box Color 
		If txtPrivateKeyEnc.Text.Length > 0 AndAlso _
			txtTextToEncryptEnc.Text.Length > 0 Then

			strEncryptedText = DoEncryptText(txtPrivateKeyEnc.Text, txtTextToEncryptEnc.Text)

			' Also compared case-insensitively under Option Compare Text.
			If txtEncryptedTextEnc.Text = strEncryptedText Then
				txtEncryptedTextEnc.BackColor = Color.LightGreen
			Else
				txtEncryptedTextEnc.BackColor = Color.LightSalmon
			End If
		End If

	End Sub
	' EncryptedTextColor
#End Region

End Class
' frmEncryptText

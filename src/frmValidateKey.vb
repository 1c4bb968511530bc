' Shows the details of one ValidatedKey in a dialog. The public constructor stores the key and
' immediately copies its text, dates, validity, free-form notes and five feature flags into the
' designer's controls. The final status picture and message come from validity first and expiry
' second. The Cancel button closes the dialog with a Cancel result.
Option Compare Text
Option Explicit On
Option Strict On

Imports GALMEZA.SerialKeyMaker.Utility.API

Public Class frmValidateKey

#Region " Private Member Variables "

    ' // The License Key Object
    Private m_objLicenseObject As ValidatedKey

#End Region

#Region " Constructors "

    Public Sub New(ByVal p_objLicenseObject As ValidatedKey)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_objLicenseObject = p_objLicenseObject
        ' This call must come after InitializeComponent, because it writes to the designer
        ' controls. A Nothing key passed in makes it throw on the first property read.
        ShowLicenseObjectDetails()

    End Sub

    ''' <summary>
    ''' The parameterless constructor can only be called from inside the class. It leaves the key
    ''' field Nothing and fills no controls.
    ''' </summary>
    Private Sub New()

        InitializeComponent()

    End Sub
#End Region

#Region " Form Methods "

    Private Sub ShowLicenseObjectDetails()
        Dim blnHasFeatureLocking As Boolean = False
        lblKey.Text = m_objLicenseObject.Key
        lblDateCreated.Text = m_objLicenseObject.DateCreated.ToShortDateString
        If m_objLicenseObject.Expires Then
            lblDateExpires.Text = m_objLicenseObject.DateValidThrough.ToShortDateString()
        Else
            lblDateExpires.Text = "Never."
        End If

        ' The item list is used only when it has two or more entries, and a single item falls back
        ' to FreeformText. Each item is appended with CrLf, so items "A" and "B" give "A",
        ' newline, "B", newline, with a trailing line break.
        If Not m_objLicenseObject.FreeformTextItems Is Nothing AndAlso m_objLicenseObject.FreeformTextItems.Count > 1 Then
            For Each strTextItem As String In m_objLicenseObject.FreeformTextItems
                txtUserDescriptions.Text = txtUserDescriptions.Text & strTextItem & ControlChars.CrLf
            Next
        Else
            txtUserDescriptions.Text = m_objLicenseObject.FreeformText
        End If
        If m_objLicenseObject.IsCurrentlyValid Then
            lblIsValidVersion.Text = "True"
            lblIsValidVersion.ForeColor = Drawing.Color.Green
        Else
            lblIsValidVersion.Text = "False"
            lblIsValidVersion.ForeColor = Drawing.Color.Red
        End If

        ' Any one true flag marks the key as feature-locked. Boxes for false flags are never
        ' unchecked here, so they keep their designer state.
        If m_objLicenseObject.Feature1 = True Then
            chkFeature1.Checked = True
            blnHasFeatureLocking = True
        End If
        If m_objLicenseObject.Feature2 = True Then
            chkFeature2.Checked = True
            blnHasFeatureLocking = True
        End If
        If m_objLicenseObject.Feature3 = True Then
            chkFeature3.Checked = True
            blnHasFeatureLocking = True
        End If
        If m_objLicenseObject.Feature4 = True Then
            chkFeature4.Checked = True
            blnHasFeatureLocking = True
        End If
        If m_objLicenseObject.Feature5 = True Then
            chkFeature5.Checked = True
            blnHasFeatureLocking = True
        End If

        ' With no flags set, all five boxes are disabled and the summary reads NONE.
        If blnHasFeatureLocking Then
            lblUsesFeatureLocking.Text = "True."
            lblUsesFeatureLocking.ForeColor = Drawing.Color.Green
            chkFeature1.Enabled = True
            chkFeature2.Enabled = True
            chkFeature3.Enabled = True
            chkFeature4.Enabled = True
            chkFeature5.Enabled = True
            lblFeaturesUnlocked.Text = "Features Unlocked: "
        Else
            lblUsesFeatureLocking.Text = "False."
            lblUsesFeatureLocking.ForeColor = Drawing.Color.Purple
            lblFeaturesUnlocked.Text = "Features Unlocked: NONE"
            chkFeature1.Enabled = False
            chkFeature2.Enabled = False
            chkFeature3.Enabled = False
            chkFeature4.Enabled = False
            chkFeature5.Enabled = False
        End If

        ' Invalidity wins over expiry. An invalid key shows "Expired." even if Expires is false,
        ' overwriting the text set earlier. A valid expiring key is shown as a demo, and a valid
        ' non-expiring key as unlimited.
        If m_objLicenseObject.IsCurrentlyValid = False Then
            picLicenceValidImage.Image = My.Resources.Resources.reg
            lblValidStatus.Text = "The License Key is Invalid."
            lblValidStatus.ForeColor = Drawing.Color.Red
            lblDateExpires.Text = "Expired."
        ElseIf m_objLicenseObject.Expires = True Then
            picLicenceValidImage.Image = My.Resources.Resources.blue
            lblValidStatus.Text = "Demo License Key."
            lblValidStatus.ForeColor = Drawing.Color.Blue
        Else
            picLicenceValidImage.Image = My.Resources.Resources.green
            lblValidStatus.Text = "Unlimited License Key."
            lblValidStatus.ForeColor = Drawing.Color.Green
        End If

    End Sub

#End Region

#Region " Form Control Events "

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' DialogResult is set before Close so that a ShowDialog caller receives Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class

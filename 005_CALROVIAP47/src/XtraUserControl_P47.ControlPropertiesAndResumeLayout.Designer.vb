Partial Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'XtraScrollableControl1
        '
            Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
            Me.XtraScrollableControl1.Size = New System.Drawing.Size(0, 0)
            Me.XtraScrollableControl1.TabIndex = 1
            '
            'XtraUserControl_P47
            '
            Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
            Me.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Appearance.Options.UseBackColor = True
            Me.Appearance.Options.UseFont = True
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.AutoScroll = True
            Me.AutoScrollMinSize = New System.Drawing.Size(848, 830)
            Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.Controls.Add(Me.pnlCtrlMainUserCtrl)
            Me.Controls.Add(Me.XtraScrollableControl1)
            Me.LookAndFeel.SkinName = "Black"
            Me.LookAndFeel.UseDefaultLookAndFeel = False
            Me.Name = "XtraUserControl_P47"
            Me.Size = New System.Drawing.Size(848, 830)
        CType(Me.pnlCtrlMainUserCtrl,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlCtrlMainUserCtrl.ResumeLayout(false)
        Me.pnlCtrlMainUserCtrl.PerformLayout
        CType(Me.XtraTabControl,System.ComponentModel.ISupportInitialize).EndInit
        Me.XtraTabControl.ResumeLayout(false)
        Me.XtratbStatus.ResumeLayout(false)
        CType(Me.pnlCtrlStatus,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlCtrlStatus.ResumeLayout(false)
        CType(Me.grpCommand,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpCommand.ResumeLayout(false)
        CType(Me.PanelControl19,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl19.ResumeLayout(false)
        CType(Me.chkModuleReset.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.chkClearAlarm.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.grpData,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpData.ResumeLayout(false)
        CType(Me.PanelControl4,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl4.ResumeLayout(false)
        Me.PanelControl4.PerformLayout
        CType(Me.grpOutputStatus,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpOutputStatus.ResumeLayout(false)
        CType(Me.PanelControl3,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl3.ResumeLayout(false)
        Me.PanelControl3.PerformLayout
        CType(Me.grpAlertCodes,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpAlertCodes.ResumeLayout(false)
        Me.grpAlertCodes.PerformLayout
        CType(Me.PanelControl5,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl5.ResumeLayout(false)
        Me.PanelControl5.PerformLayout
        CType(Me.grpInputStatus,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpInputStatus.ResumeLayout(false)
        CType(Me.PanelControl2,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl2.ResumeLayout(false)
        Me.PanelControl2.PerformLayout
        Me.XtratbConfig.ResumeLayout(false)
        CType(Me.pnlCtrlConfig,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlCtrlConfig.ResumeLayout(false)
        CType(Me.GroupControl1,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl1.ResumeLayout(false)
        CType(Me.PanelControl17,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl17.ResumeLayout(false)
        CType(Me.chkClearHistory.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.chkEditValues.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl5,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl5.ResumeLayout(false)
        CType(Me.PanelControl11,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl11.ResumeLayout(false)
        Me.PanelControl11.PerformLayout
        CType(Me.grpFunctionalConfiguration,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpFunctionalConfiguration.ResumeLayout(false)
        CType(Me.PanelControl16,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl16.ResumeLayout(false)
        CType(Me.txtDebugMonitoringFeature.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.chkDebugMonitoringFeature.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRemoteAlarm.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.chkRemoteAlarm.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtScrollHighTemp.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.chkScrollHighTemp.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtOilLubricationTempReset.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtNoOfEventsForShortCycleWarning.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtOilLubricationTempTrip.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCompressorRuntimeAsShortCycle.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtNoOfEventsToOilLubricationTempLockout.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtNoOfEventsForSHTLockout.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtNoOfEventsForPhaseLockout.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtScrollHighTempReset.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtScrollHighTempTrip.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.XtratbHistory.ResumeLayout(false)
        CType(Me.PanelControl7,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl7.ResumeLayout(false)
        Me.XtratbDataLog.ResumeLayout(false)
        CType(Me.pnlCtrlDataLog,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlCtrlDataLog.ResumeLayout(false)
        CType(Me.pnlLoggingData,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlLoggingData.ResumeLayout(false)
        CType(Me.FpDataLogging,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.FpDataLogging_Sheet1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl12,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl12.ResumeLayout(false)
        Me.GroupControl12.PerformLayout
        CType(Me.rbtnLoggingType.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cboDataLogTimeInterval.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCurrentPath.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.chkLoggingEnable.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.XtratbDeviceInfo.ResumeLayout(false)
        CType(Me.pnlCtrlDeviceInfo,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlCtrlDeviceInfo.ResumeLayout(false)
        CType(Me.grpExtendedIDParameters,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpExtendedIDParameters.ResumeLayout(false)
        CType(Me.PanelControl9,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl9.ResumeLayout(false)
        Me.PanelControl9.PerformLayout
        CType(Me.txtModuleModelNumber.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtAssetModelNumber.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtAssetSerialNumber.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtProductType.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.grpDIPSwitchStatus,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpDIPSwitchStatus.ResumeLayout(false)
        CType(Me.PanelControl18,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl18.ResumeLayout(false)
        Me.PanelControl18.PerformLayout
        CType(Me.txtNTCProtection.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtParity.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShortCycleWarningOrLockout.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBaudRate.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtNetwork.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSlaveAddress.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.grpCtrlComAsset,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpCtrlComAsset.ResumeLayout(false)
        CType(Me.PanelControl10,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl10.ResumeLayout(false)
        Me.PanelControl10.PerformLayout
        CType(Me.chkEditCompressorInformation.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRefrigerantCode.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTemperatureCode.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtApplicationCode.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCommunicationSettings.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFirmwareVersion.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustomerLocation.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustomerName.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustomerID.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCompressorSerialNumber.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCompressorModelNo.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.grpModuleInformation,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpModuleInformation.ResumeLayout(false)
        CType(Me.PanelControl8,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl8.ResumeLayout(false)
        Me.PanelControl8.PerformLayout
        CType(Me.txtProductName.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFirmwareVersion1.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtProductCode.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtModuleSerialNumber.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDivisionName.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.XtraTbAlaramHis.ResumeLayout(false)
        CType(Me.PanelControl6,System.ComponentModel.ISupportInitialize).EndInit
        Me.XtratbDebug.ResumeLayout(false)
        CType(Me.pnlCtrlDebugInfo,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlCtrlDebugInfo.ResumeLayout(false)
        CType(Me.PanelControl13,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl13.ResumeLayout(false)
        CType(Me.grpCmpAssetInfo,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpCmpAssetInfo.ResumeLayout(false)
        CType(Me.PanelControl14,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl14.ResumeLayout(false)
        Me.PanelControl14.PerformLayout
        Me.XtratbTechInfo.ResumeLayout(false)
        CType(Me.PanelControl15,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl15.ResumeLayout(false)
        Me.PanelControl15.PerformLayout
        CType(Me.picAEB,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PanelControl1,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl1.ResumeLayout(false)
        CType(Me.rdGrpLocation.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PanelControl12,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelControl12.ResumeLayout(false)
        CType(Me.chkRemoteReset.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

    End Sub

End Class

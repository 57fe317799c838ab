-- 007 ScreenWizardCode: the Company screen (7) names its Replace Company ID button (shown for the master password
-- only, SWReCalc; SWButtonClick -> ReplaceCompanyID).
INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText)
SELECT 7, MAX(Col_ID) + 1, 'Replace Company ID', 'CMDREPLACECOMPANYID', 'Replace Company ID', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', MAX(Col_ID) + 1, 'Replace Company ID'
FROM RefColumn WHERE Tab_LinkID = 7
HAVING NOT EXISTS (SELECT 1 FROM RefColumn WHERE Tab_LinkID = 7 AND CName = 'CMDREPLACECOMPANYID');

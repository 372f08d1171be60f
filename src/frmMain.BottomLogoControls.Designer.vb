#Region "Imports"

Imports Microsoft.VisualBasic
Imports System
Imports System.Xml.XPath
Imports System.Xml.Schema
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel

Imports ReceiptWare.frmMisc
Imports ReceiptWare.MainModule
Imports ReceiptWare.clsMapFile
Imports ReceiptWare.clsFORMSets
Imports ReceiptWare.clsRecord
Imports ReceiptWare.frmInsertFieldType
Imports ReceiptWare.clsBreakList
Imports ReceiptWare.clsMask

#End Region

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Designer Code"

    ''' <summary>
    ''' WithEvents fields are Nothing until assigned, and reading a member before that throws
    ''' NullReferenceException. Assigning a new control moves any Handles-clause handlers onto it.
    ''' </summary>
    Public WithEvents grpRCGAmPm As System.Windows.Forms.GroupBox
    Public WithEvents imFCG As System.Windows.Forms.PictureBox
    Public WithEvents tbTFCharactersToIgnore As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ten list slots follow one scheme: chkBL, tbBLFile, imBL and cmdGetBLFile share a digit
    ''' from 0 to 9. Keep the digits matched when renaming, since any Handles clause naming a
    ''' missing field stops the build.
    ''' </summary>
    Public WithEvents chkBL4 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile4 As System.Windows.Forms.TextBox
    Public WithEvents chkBL3 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile3 As System.Windows.Forms.TextBox
    Public WithEvents chkBL2 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile2 As System.Windows.Forms.TextBox
    Public WithEvents chkBL1 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile1 As System.Windows.Forms.TextBox
    Public WithEvents chkBL0 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile0 As System.Windows.Forms.TextBox
    Public WithEvents chkBL9 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile9 As System.Windows.Forms.TextBox
    Public WithEvents chkBL8 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile8 As System.Windows.Forms.TextBox
    Public WithEvents chkBL7 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile7 As System.Windows.Forms.TextBox
    Public WithEvents chkBL6 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile6 As System.Windows.Forms.TextBox
    Public WithEvents chkBL5 As System.Windows.Forms.CheckBox
    Public WithEvents tbBLFile5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each browse button is declared beside the picture box of the same digit, and both belong to
    ''' the list file slot with that digit.
    ''' </summary>
    Public WithEvents imBL4 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile4 As System.Windows.Forms.Button
    Public WithEvents imBL3 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile3 As System.Windows.Forms.Button
    Public WithEvents imBL2 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile2 As System.Windows.Forms.Button
    Public WithEvents imBL1 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile1 As System.Windows.Forms.Button
    Public WithEvents imBL0 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile0 As System.Windows.Forms.Button
    Public WithEvents imBL9 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile9 As System.Windows.Forms.Button
    Public WithEvents imBL8 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile8 As System.Windows.Forms.Button
    Public WithEvents imBL7 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile7 As System.Windows.Forms.Button
    Public WithEvents imBL6 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile6 As System.Windows.Forms.Button
    Public WithEvents imBL5 As System.Windows.Forms.PictureBox
    Public WithEvents cmdGetBLFile5 As System.Windows.Forms.Button
    Public WithEvents Label15 As System.Windows.Forms.Label

#End Region

End Class

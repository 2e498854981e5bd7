<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_company
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents GcTabControl1 As GrapeCity.Win.Containers.GcTabControl
    Friend WithEvents tp_noen As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents tp_top As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_compurl As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_zip_code As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_fax_number As ExTextBoxs.ExTextBox
    Friend WithEvents txt_tel_number As ExTextBoxs.ExTextBox
    Friend WithEvents txt_address2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_address1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_name As ExTextBoxs.ExTextBox
    Friend WithEvents txt_company_daihyo As ExTextBoxs.ExTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_maplink As ExTextBoxs.ExTextBox
    Friend WithEvents txt_compsyokai As ExTextBoxs.ExTextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents gb_cart As GrapeCity.Win.Containers.GcRadioGroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pbx_noenfile As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cb_del As System.Windows.Forms.Button
    Friend WithEvents cb_ref As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_compcatchcopy As ExTextBoxs.ExTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_blogname As ExTextBoxs.ExTextBox
    Friend WithEvents txt_compprofile As ExTextBoxs.ExTextBox
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pbx_compfile1 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cb_del4 As System.Windows.Forms.Button
    Friend WithEvents cb_ref4 As System.Windows.Forms.Button
    Friend WithEvents pbx_compfile4 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cb_del3 As System.Windows.Forms.Button
    Friend WithEvents cb_ref3 As System.Windows.Forms.Button
    Friend WithEvents pbx_compfile3 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cb_del2 As System.Windows.Forms.Button
    Friend WithEvents cb_ref2 As System.Windows.Forms.Button
    Friend WithEvents pbx_compfile2 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cb_del1 As System.Windows.Forms.Button
    Friend WithEvents cb_ref1 As System.Windows.Forms.Button
    Friend WithEvents cms_noen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cms_noen_90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_noen_180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_noen_270 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cms_comp1_90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp1_180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp1_270 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cms_comp2_90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp2_180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp2_270 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cms_comp3_90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp3_180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp3_270 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cms_comp4_90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp4_180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_comp4_270 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
End Class

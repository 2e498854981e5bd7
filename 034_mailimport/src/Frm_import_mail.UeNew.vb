' Resets the import mapping sheet to its starting state. First, ue_new sets up the dropdown in
' column 1 of the active sheet. For the Amazon filter that comes from CreateItemName; otherwise it
' comes from the ItemName entry picked by the filter combo's index. Next, for each field key it
' looks up the key's row in ht, writes a start value into column 0, fills columns 1 and 2, and
' sets each cell's Locked flag. Finally, it sets column 5 fonts so that chosen rows show in bold.
' The routine depends on ht already holding a row number for every key it names.
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Frm_import_mail
    Inherits Form

    ''' <summary>
    ''' ue_new takes no arguments and works only through form state: cmb_filter, ItemName, ht,
    ''' is_filter, ClsGloval.gs_inidenpyo and the two spread references. Each field block has the
    ''' same shape: write column 0, set columns 1 and 2, then lock or unlock each of those three
    ''' cells. Nothing is read back from the sheet, so repeated calls give the same result. Only the
    ''' column 5 font of rows not named at the end is left untouched, along with every cell outside
    ''' columns 0 to 2 and 5.
    ''' </summary>
    Private Sub ue_new()

        'ヤマト宅急便
            '商品名取得
            If cmb_filter.SelectedValue = "Amazon" Then
                ' For the Amazon filter the product list comes from CreateItemName instead of
                ' ItemName, so the guard and the index lookup below are skipped entirely.
                CreateItemName()

            Else
                '商品名取得
                If ItemName.Count > 0 Then
                    ' A new combo box cell type is built on each call and replaces the one on the
                    ' column, so the dropdown follows the filter selected when ue_new runs.
                    Dim datasource As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                    ' With EditorValue set to ItemData, a cell stores the ItemData entry of the
                    ' chosen item. Because Items and ItemData are filled from the same list, the
                    ' stored value equals the shown text.
                    datasource.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                    ' Each array is made through its own new List, so Items and ItemData hold
                    ' separate arrays built from the same ItemName entry.
                    datasource.Items = New List(Of String)(ItemName.Item(cmb_filter.SelectedIndex)).ToArray
                    datasource.ItemData = New List(Of String)(ItemName.Item(cmb_filter.SelectedIndex)).ToArray

                    ' This targets column 1 of the active sheet, while every write below goes
                    ' through fps_import_Sheet1. The dropdown and the cleared values meet in the
                    ' same column only when that sheet is the active one.
                    Me.fps_import.ActiveSheet.Columns(1).CellType = datasource
                End If

            End If

        'irai_id
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_id")), 0).Value = "2"
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_id")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_id")), 2).Value = ""
        ' In the rows that start with "1" or "2", only column 0 is left unlocked. On a protected
        ' sheet, column 0 is then the only cell in the row that can be edited.
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_id")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_id")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_id")), 2).Locked = True

        'irai_name
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name")), 2).Locked = True

        'irai_kana
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_kana")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_kana")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_kana")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_kana")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_kana")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_kana")), 2).Locked = True

        'irai_zip
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_zip")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_zip")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_zip")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_zip")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_zip")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_zip")), 2).Locked = True

        'irai_add1
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add1")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add1")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add1")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add1")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add1")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add1")), 2).Locked = True

        'irai_add2
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add2")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add2")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add2")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add2")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add2")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_add2")), 2).Locked = True

        'irai_name2
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name2")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name2")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name2")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name2")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name2")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_name2")), 2).Locked = True

        'irai_tel
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_tel")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_tel")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_tel")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_tel")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_tel")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_tel")), 2).Locked = True

        'irai_fax
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_fax")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_fax")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_fax")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_fax")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_fax")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_fax")), 2).Locked = True

        'irai_keitai
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_keitai")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_keitai")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_keitai")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_keitai")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_keitai")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_keitai")), 2).Locked = True

        'irai_mail
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_mail")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_mail")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_mail")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_mail")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_mail")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_mail")), 2).Locked = True

        'seikyu_cd
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_cd")), 0).Value = "1"
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_cd")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_cd")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_cd")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_cd")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_cd")), 2).Locked = True

        'seikyu_name
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_name")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_name")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_name")), 2).Value = ""
        ' Unlike the other rows that start False, seikyu_name and seikyu_tel lock all three cells.
        ' On a protected sheet, neither row can be changed by hand after this reset.
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_name")), 0).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_name")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_name")), 2).Locked = True

        'seikyu_tel
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_tel")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_tel")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_tel")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_tel")), 0).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_tel")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("seikyu_tel")), 2).Locked = True

        'todoke_id
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_id")), 0).Value = "2"
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_id")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_id")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_id")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_id")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_id")), 2).Locked = True

        'todoke_name
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name")), 2).Locked = True

        'todoke_kana
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_kana")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_kana")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_kana")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_kana")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_kana")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_kana")), 2).Locked = True

        'todoke_zip
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_zip")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_zip")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_zip")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_zip")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_zip")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_zip")), 2).Locked = True

        'todoke_add1
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add1")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add1")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add1")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add1")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add1")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add1")), 2).Locked = True

        'todoke_add2
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add2")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add2")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add2")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add2")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add2")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add2")), 2).Locked = True

        'todoke_name2
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name2")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name2")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name2")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name2")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name2")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_name2")), 2).Locked = True

        'todoke_tel
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_tel")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_tel")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_tel")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_tel")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_tel")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_tel")), 2).Locked = True

        'todoke_fax
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_fax")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_fax")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_fax")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_fax")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_fax")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_fax")), 2).Locked = True

        'todoke_keitai
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_keitai")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_keitai")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_keitai")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_keitai")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_keitai")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_keitai")), 2).Locked = True

        'todoke_mail
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_mail")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_mail")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_mail")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_mail")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_mail")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_mail")), 2).Locked = True

        'syohin_cd
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_cd")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_cd")), 1).Value = ""
        ' syohin_cd is the only row whose column 2 gets an Integer, -1, rather than an empty
        ' string. Code reading column 2 of this row therefore sees a number, not text.
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_cd")), 2).Value = CInt(-1)
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_cd")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_cd")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_cd")), 2).Locked = True

        'syohin_name
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_name")), 0).Value = "1"
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_name")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_name")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_name")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_name")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_name")), 2).Locked = True

        'syohin_tanka
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_tanka")), 0).Value = "1"
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_tanka")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_tanka")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_tanka")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_tanka")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_tanka")), 2).Locked = True

        'syohin_su
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_su")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_su")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_su")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_su")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_su")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_su")), 2).Locked = True

        'syohin_amount
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_amount")), 0).Value = "1"
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_amount")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_amount")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_amount")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_amount")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_amount")), 2).Locked = True

        'kibo_dt
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_dt")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_dt")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_dt")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_dt")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_dt")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_dt")), 2).Locked = True

        'kibo_jikan
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_jikan")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_jikan")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_jikan")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_jikan")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_jikan")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("kibo_jikan")), 2).Locked = True

        'dentype
        fps_import_Sheet1.Cells(CInt(ht.Item("dentype")), 0).Value = True
        fps_import_Sheet1.Cells(CInt(ht.Item("dentype")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("dentype")), 2).Value = ClsGloval.gs_inidenpyo
        fps_import_Sheet1.Cells(CInt(ht.Item("dentype")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("dentype")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("dentype")), 2).Locked = False

        'cool_kbn
        fps_import_Sheet1.Cells(CInt(ht.Item("cool_kbn")), 0).Value = True
        fps_import_Sheet1.Cells(CInt(ht.Item("cool_kbn")), 1).Value = ""
        ' cool_kbn starts with the string "0" in column 2. The user may overwrite it, since that
        ' cell is left unlocked.
        fps_import_Sheet1.Cells(CInt(ht.Item("cool_kbn")), 2).Value = "0"
        fps_import_Sheet1.Cells(CInt(ht.Item("cool_kbn")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("cool_kbn")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("cool_kbn")), 2).Locked = False

        'soryo
        fps_import_Sheet1.Cells(CInt(ht.Item("soryo")), 0).Value = "2"
        fps_import_Sheet1.Cells(CInt(ht.Item("soryo")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("soryo")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("soryo")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("soryo")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("soryo")), 2).Locked = True

        'tekiyo
        fps_import_Sheet1.Cells(CInt(ht.Item("tekiyo")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("tekiyo")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("tekiyo")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("tekiyo")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("tekiyo")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("tekiyo")), 2).Locked = True

        'noshi
        fps_import_Sheet1.Cells(CInt(ht.Item("noshi")), 0).Value = True
        fps_import_Sheet1.Cells(CInt(ht.Item("noshi")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("noshi")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("noshi")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("noshi")), 1).Locked = True
        fps_import_Sheet1.Cells(CInt(ht.Item("noshi")), 2).Locked = False

        'uketuke_dt
        fps_import_Sheet1.Cells(CInt(ht.Item("uketuke_dt")), 0).Value = False
        fps_import_Sheet1.Cells(CInt(ht.Item("uketuke_dt")), 1).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("uketuke_dt")), 2).Value = ""
        fps_import_Sheet1.Cells(CInt(ht.Item("uketuke_dt")), 0).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("uketuke_dt")), 1).Locked = False
        fps_import_Sheet1.Cells(CInt(ht.Item("uketuke_dt")), 2).Locked = True

        '太字はPOST
        fps_import_Sheet1.Cells(CInt(ht.Item("irai_id")), 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
        ' The branch reads is_filter, which is set outside this method, rather than cmb_filter, so
        ' only is_filter decides this styling. Both branches write the same two rows, so switching
        ' between "WelCart" and another filter restores the matching weight on the next call.
        If is_filter = "WelCart" Then
            fps_import_Sheet1.Cells(CInt(ht.Item("irai_add1")), 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
            fps_import_Sheet1.Cells(CInt(ht.Item("irai_tel")), 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
        Else
            '太字にする
            fps_import_Sheet1.Cells(CInt(ht.Item("irai_add1")), 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
            fps_import_Sheet1.Cells(CInt(ht.Item("irai_tel")), 5).Font = New Font("メイリオ", 12, FontStyle.Bold)

        End If

        '太字にする
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_id")), 5).Font = New Font("メイリオ", 12, FontStyle.Regular)
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_add1")), 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
        fps_import_Sheet1.Cells(CInt(ht.Item("todoke_tel")), 5).Font = New Font("メイリオ", 12, FontStyle.Bold)

        '太字にする
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_cd")), 5).Font = New Font("メイリオ", 12, FontStyle.Bold)
        fps_import_Sheet1.Cells(CInt(ht.Item("syohin_su")), 5).Font = New Font("メイリオ", 12, FontStyle.Bold)

        '太字にする
        fps_import_Sheet1.Cells(CInt(ht.Item("dentype")), 5).Font = New Font("メイリオ", 12, FontStyle.Bold)

    End Sub

End Class

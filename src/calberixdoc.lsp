;---CalberixCAD-ZACIATOK---
;CalberixCAD 2010, nainstalovany datuminstalacie
(setq calberix-menu "CalberixCAD/calberix.mnu")
(setq calberix-dir (substr calberix-menu 1 (- (strlen calberix-menu) 12)))
(defun calberix-dialog (name / id)
  (setq id (load_dialog (strcat calberix-dir name ".dcl")))
  (if (new_dialog name id) (start_dialog))
  (unload_dialog id)
  (princ)
)
(if (not (menugroup "CalberixCAD"))
  (progn (command "_.MENULOAD" calberix-menu) (calberix-dialog "wellcome"))
)
(princ)
;---CalberixCAD-KONIEC---
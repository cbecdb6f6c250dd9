; Stand-in for AutoCAD 2010's support\acad2010doc.lsp, which AutoCAD loads into every drawing.
(princ "\nacad2010doc.lsp loaded.")

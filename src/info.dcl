// CalberixCAD 2010: okno "O programe"
info : dialog {
  label = "CalberixCAD 2010";
  : text { label = "CalberixCAD 2010, verzia 2009.11.23"; }
  : text { label = "Pomocka pre vytvaranie jednopolovych schem rozvadzacov."; }
  ok_only;
}

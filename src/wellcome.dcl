// CalberixCAD 2010: uvitanie pri prvom spusteni po instalacii
wellcome : dialog {
  label = "CalberixCAD 2010";
  : text { label = "Vitajte! CalberixCAD 2010 je nainstalovany."; }
  : text { label = "Najdete ho v menu CalberixCAD."; }
  ok_only;
}

-- 019 ControlCaja, the till's new sale: the counter customer of the shop (086's TPV086CLI) sells at
-- the shop's price list T019 in euros, and its address 190001 is its default shipping address, so a
-- sale started at the till takes them from the customer.
UPDATE tbmaestrocliente SET idtarifa = 'T019', idmoneda = 'EUR' WHERE idcliente = 'TPV086CLI';
UPDATE tbclientedireccion SET predeterminadaenvio = true WHERE iddireccion = 190001;

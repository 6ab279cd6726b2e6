-- 108 Moneda: the euro (internal currency A) and the US dollar (B), a pound, and a dated rate of the dollar;
-- the address of the ECB's daily rates that "Importar Divisas BCE" reads.
INSERT INTO tbmaestromoneda (idmoneda, descmoneda, abreviatura, codigoiso, cambioa, cambiob, fechacambio, ndecimalesimp, ndecimalesprec)
VALUES ('EUR', 'Euro', '€', 'EUR', 1, 1.1, '2024-01-02', 2, 4), ('USD', 'Dólar USA', '$', 'USD', 0.9, 1, '2024-01-02', 2, 4),
       ('GBP', 'Libra esterlina', '£', 'GBP', 1.15, 1.27, '2024-01-02', 2, 4)
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('MONINTA', 'Moneda interna A', 'EUR'), ('MONINTB', 'Moneda interna B', 'USD'),
       ('URLDIVBCE', 'Dirección de las divisas diarias del BCE', 'https://www.ecb.europa.eu/stats/eurofxref/eurofxref-daily.xml')
ON CONFLICT DO NOTHING;
INSERT INTO tbhistoricomoneda (idmoneda, fecha, "año", mes, cambioa, cambiob) VALUES ('USD', '2024-01-02', 2024, 1, 0.9, 1)
ON CONFLICT DO NOTHING;

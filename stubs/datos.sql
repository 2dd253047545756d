-- Sample data for runs and tests (stand-in data, not the backend's). Loading it again starts over.
DELETE FROM detalle_tickets;
DELETE FROM tickets;
DELETE FROM premios;
DELETE FROM tasa;
DELETE FROM parametros;
DELETE FROM signo;
DELETE FROM sorteos;
DELETE FROM animalitos;
DELETE FROM users_loterias;
DELETE FROM loterias;
DELETE FROM configuracion;
DELETE FROM clave_especial;
DELETE FROM users;
DELETE FROM perfil;

INSERT INTO perfil (id, nombre) VALUES (1, 'Administrador'), (2, 'Caja');

-- Passwords: admin / admin123, caja1 / caja123. TAQ-0001 is this terminal's serial.
INSERT INTO users (id, name, email, password, perfil_id, estatus, reportes, users_id, serial) VALUES
  (1, 'admin', 'admin@agencia.test', SHA1('admin123'), 1, 1, 1, 1, 'TAQ-0001'),
  (2, 'caja1', 'caja1@agencia.test', SHA1('caja123'), 2, 1, 1, 1, 'TAQ-0001');

-- The special key is clave2026.
INSERT INTO clave_especial (clave) VALUES (SHA1('clave2026'));

INSERT INTO configuracion (msg, imagen) VALUES (1, 0);

INSERT INTO loterias (id, nombre, estatus, premios, signo, triple) VALUES
  (1, 'Granja', 1, 'Plan Granja', 0, 0),
  (2, 'Zodiacal', 1, 'Plan Zodiacal', 1, 1);

INSERT INTO users_loterias (loterias_id, users_id) VALUES (1, 1), (2, 1), (1, 2), (2, 2);

INSERT INTO animalitos (loterias_id, numero, nombre) VALUES
  (1, '0', 'Delfin'), (1, '01', 'Carnero'), (1, '02', 'Toro'), (1, '03', 'Ciempies'), (1, '04', 'Alacran'),
  (1, '05', 'Leon'), (1, '06', 'Rana'), (1, '07', 'Perico'), (1, '08', 'Raton'), (1, '09', 'Aguila'),
  (1, '10', 'Tigre'), (1, '11', 'Gato'), (1, '12', 'Caballo'), (1, '13', 'Mono'), (1, '14', 'Paloma'),
  (1, '15', 'Zorro'), (1, '16', 'Oso'), (1, '17', 'Pavo'), (1, '18', 'Burro'), (1, '19', 'Chivo'),
  (1, '20', 'Cochino'), (1, '21', 'Gallo'), (1, '22', 'Camello'), (1, '23', 'Cebra'), (1, '24', 'Iguana'),
  (1, '25', 'Gallina'), (1, '26', 'Vaca'), (1, '27', 'Perro'), (1, '28', 'Zamuro'), (1, '29', 'Elefante'),
  (1, '30', 'Caiman'), (1, '31', 'Lapa'), (1, '32', 'Ardilla'), (1, '33', 'Pescado'), (1, '34', 'Venado'),
  (1, '35', 'Jirafa'), (1, '36', 'Culebra');
INSERT INTO animalitos (loterias_id, numero, nombre) SELECT 2, LPAD(seq, 3, '0'), LPAD(seq, 3, '0') FROM seq_0_to_999;

INSERT INTO sorteos (id, sorteo, mostrar, loterias_id, estatus) VALUES
  (1, '09:00', 'Granja 9AM', 1, 1), (2, '10:00', 'Granja 10AM', 1, 1), (3, '11:00', 'Granja 11AM', 1, 1),
  (4, '12:00', 'Granja 12PM', 1, 1), (5, '13:00', 'Granja 1PM', 1, 1), (6, '14:00', 'Granja 2PM', 1, 1),
  (7, '15:00', 'Granja 3PM', 1, 1), (8, '16:00', 'Granja 4PM', 1, 1), (9, '17:00', 'Granja 5PM', 1, 1),
  (10, '18:00', 'Granja 6PM', 1, 1), (11, '19:00', 'Granja 7PM', 1, 1),
  (12, '10:00', 'Zodiacal 10AM', 2, 1), (13, '13:00', 'Zodiacal 1PM', 2, 1), (14, '16:30', 'Zodiacal 4:30PM', 2, 1),
  (15, '19:00', 'Zodiacal 7PM', 2, 1);

INSERT INTO signo (id, nombre) VALUES
  (1, 'Aries'), (2, 'Tauro'), (3, 'Geminis'), (4, 'Cancer'), (5, 'Leo'), (6, 'Virgo'),
  (7, 'Libra'), (8, 'Escorpio'), (9, 'Sagitario'), (10, 'Capricornio'), (11, 'Acuario'), (12, 'Piscis');

INSERT INTO parametros (users_id, comision, premio, monto_limite, encabezado, mensaje1, mensaje2, mensaje3) VALUES
  (1, 10, 30, 500, 'AGENCIA LA SUERTE', 'Gracias por su compra', 'Caduca a los 3 dias', 'Verifique su ticket');

INSERT INTO tasa (monto, users_id) VALUES (36.50, 1);

INSERT INTO premios (nombre, loterias_id, users_id, monto, numero_especial, premio_numero_especial, premio_tripleta, monto_aproximacion, monto_terminal) VALUES
  ('Plan Granja', 1, 1, 30, '0', 40, 500, 5, 3), ('Plan Granja', 1, 2, 30, '0', 40, 500, 5, 3),
  ('Plan Zodiacal', 2, 1, 600, '000', 700, 0, 50, 10), ('Plan Zodiacal', 2, 2, 600, '000', 700, 0, 50, 10);

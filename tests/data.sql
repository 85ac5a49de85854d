-- Rows that only the tests need, loaded after src/App_Data/allevel.sql into a fresh database.
-- Passwords: user123 and inactive123, stored as login.aspx.vb's Encrypt stores them.
INSERT INTO users (sysUser_id, f_name, l_name, phone, email, role, city, user_pass, active, deleted) VALUES
    (2, 'Test', 'User', '07500000002', 'user@localhost', 'user', 2, 'L9fzORH210eXVoi4ht5o6g==', 1, 0),
    (3, 'Idle', 'User', '07500000003', 'idle@localhost', 'user', 3, 'SIecmjL71qxUXIk7M4Ru8Bw/XJQYvf3m8TmvPfdxvc4=', 0, 0);
-- A customer whose password the change-password test changes (user123).
INSERT INTO users (sysUser_id, f_name, l_name, phone, email, role, city, user_pass, active, deleted) VALUES
    (4, 'Pass', 'Change', '07500000004', 'pass@localhost', 'user', 1, 'L9fzORH210eXVoi4ht5o6g==', 1, 0);
-- Places registered by the public (no SysUser_fkey): one approved, one left pending, one that the
-- approve test approves, and an approved one whose text holds markup.
INSERT INTO places (p_id, p_latitude, p_longitude, p_type, p_city, p_name, p_phoneNumber, description, approved, creation_date) VALUES
    (1, '35.5613', '45.4370', 1, 1, 'Blue House', '07700000001', 'Near the park', 1, '2026-01-02 10:00:00'),
    (2, '36.1911', '44.0092', 2, 2, 'Corner Shop', '07700000002', 'Opposite the school', 0, '2026-01-03 11:00:00'),
    (3, '36.8669', '42.9503', 3, 3, 'Hill Office', '07700000003', 'Second floor', 0, '2026-01-04 12:00:00'),
    (4, '35.5700', '45.4400', 2, 1, 'Fish & Chips <Best>', '07700000004', 'Tea <i>and</i> cake', 1, '2026-01-05 09:00:00');
-- The database refuses a place with this phone number (Seed.RefusedPlacePhone).
CREATE TRIGGER refuse_place BEFORE INSERT ON places WHEN NEW.p_phoneNumber = '07790000009'
BEGIN SELECT RAISE(ABORT, 'refused'); END;

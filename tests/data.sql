-- Rows that only the tests need, loaded after src/App_Data/allevel.sql into a fresh database.
-- Passwords: user123 and inactive123, stored as login.aspx.vb's Encrypt stores them.
INSERT INTO users (sysUser_id, f_name, l_name, phone, email, role, city, user_pass, active, deleted) VALUES
    (2, 'Test', 'User', '07500000002', 'user@localhost', 'user', 2, 'L9fzORH210eXVoi4ht5o6g==', 1, 0),
    (3, 'Idle', 'User', '07500000003', 'idle@localhost', 'user', 3, 'SIecmjL71qxUXIk7M4Ru8Bw/XJQYvf3m8TmvPfdxvc4=', 0, 0);
-- A customer whose password the change-password test changes (user123).
INSERT INTO users (sysUser_id, f_name, l_name, phone, email, role, city, user_pass, active, deleted) VALUES
    (4, 'Pass', 'Change', '07500000004', 'pass@localhost', 'user', 1, 'L9fzORH210eXVoi4ht5o6g==', 1, 0);

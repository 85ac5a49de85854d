-- Schema and seed rows of the site's database (SQLite).
CREATE TABLE cities (
    c_id INTEGER PRIMARY KEY,
    c_name TEXT NOT NULL
);

CREATE TABLE place_types (
    t_id INTEGER PRIMARY KEY,
    t_name TEXT NOT NULL
);

CREATE TABLE users (
    sysUser_id INTEGER PRIMARY KEY AUTOINCREMENT,
    f_name TEXT NOT NULL,
    l_name TEXT NOT NULL,
    phone TEXT NOT NULL,
    email TEXT NOT NULL DEFAULT '',
    role TEXT NOT NULL CHECK (role IN ('admin', 'user')),
    city INTEGER REFERENCES cities (c_id),
    user_pass TEXT NOT NULL,
    active INTEGER NOT NULL DEFAULT 1,
    deleted INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE places (
    p_id INTEGER PRIMARY KEY AUTOINCREMENT,
    p_latitude TEXT NOT NULL,
    p_longitude TEXT NOT NULL,
    p_type INTEGER REFERENCES place_types (t_id),
    p_city INTEGER REFERENCES cities (c_id),
    p_name TEXT NOT NULL DEFAULT '',
    p_phoneNumber TEXT NOT NULL,
    description TEXT NOT NULL DEFAULT '',
    SysUser_fkey INTEGER REFERENCES users (sysUser_id),
    approved INTEGER NOT NULL DEFAULT 0,
    creation_date TEXT NOT NULL
);

CREATE TABLE search_log (
    s_id INTEGER PRIMARY KEY AUTOINCREMENT,
    keyword TEXT NOT NULL,
    sysUser_id INTEGER REFERENCES users (sysUser_id),
    search_time TEXT NOT NULL
);

INSERT INTO cities (c_id, c_name) VALUES
    (1, 'Sulaymanyah'), (2, 'Erbil'), (3, 'Duhok'), (4, 'Halabja'), (5, 'Kirkuk');

INSERT INTO place_types (t_id, t_name) VALUES
    (1, 'Home'), (2, 'Shop'), (3, 'Office');

-- The admin's password is admin123, stored as login.aspx.vb's Encrypt stores it.
INSERT INTO users (f_name, l_name, phone, email, role, city, user_pass, active, deleted) VALUES
    ('Site', 'Admin', '07500000001', 'admin@localhost', 'admin', 1, 'PXkjKXndzfHeH3lNS9tRXpO+5sXrIE3KbfbYsE5lyNc=', 1, 0);

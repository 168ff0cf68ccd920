-- adposting holds one row: the last post date as yyyyMMdd text, NULL until the first post.
CREATE TABLE IF NOT EXISTS adposting (postdate VARCHAR(8));
INSERT INTO adposting (postdate) SELECT NULL FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM adposting);
CREATE TABLE IF NOT EXISTS adconfig (brancode DECIMAL(10, 0), propname VARCHAR(50), propvalue VARCHAR(255));

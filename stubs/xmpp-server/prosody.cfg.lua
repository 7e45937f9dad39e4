-- Stand-in for the chat server chat.facebook.com: Debian's prosody, serving SASL PLAIN
-- without TLS on 127.0.0.1:5222. The start script copies this file and the seed data into a
-- fresh folder and fills in @DATA@ there.
daemonize = false
run_as_root = true
pidfile = "@DATA@/prosody.pid"
data_path = "@DATA@/data"
log = { info = "@DATA@/prosody.log" }
interfaces = { "127.0.0.1" }
c2s_ports = { 5222 }
modules_enabled = { "roster", "saslauth", "disco", "vcard", "presence", "message", "iq", "ping", "posix" }
modules_disabled = { "s2s", "tls" }
c2s_require_encryption = false
allow_unencrypted_plain_auth = true
authentication = "internal_plain"

VirtualHost "chat.facebook.com"

#!/bin/sh
# Points the host names that 002's code fixes for the vendor's picture service (ASHX/mdl_ashx.vb,
# init_softid: www.shopcloud.example, and www.imgpartner.example for one partner's soft ID) at this
# machine, and makes this machine trust the vendor stand-in's certificate for them (the code asks
# for https on the default port). Run as root, once: it adds the hosts entries, makes a local
# certificate authority and a certificate for the two names in /etc/ssl/pos-vendor, puts the
# authority into the system store (update-ca-certificates) and into Mono's (cert-sync).
# Then `vendor_server.py FOLDER --tls /etc/ssl/pos-vendor/server.pem` also answers https on port 443.
set -e
names="www.shopcloud.example www.imgpartner.example"
dir=/etc/ssl/pos-vendor
if [ ! -f "$dir/server.pem" ]; then
    mkdir -p "$dir"
    cd "$dir"
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=POS vendor stand-in CA" -keyout ca.key -out ca.crt
    openssl req -newkey rsa:2048 -nodes -subj "/CN=www.shopcloud.example" -keyout server.key -out server.csr
    echo "subjectAltName=$(echo $names | sed 's/^/DNS:/; s/ /,DNS:/g')" > server.ext
    openssl x509 -req -in server.csr -CA ca.crt -CAkey ca.key -CAcreateserial -days 3650 -extfile server.ext -out server.crt
    cat server.crt server.key > server.pem
fi
cp "$dir/ca.crt" /usr/local/share/ca-certificates/pos-vendor-ca.crt
update-ca-certificates
cert-sync /etc/ssl/certs/ca-certificates.crt
for name in $names; do
    grep -q "[[:space:]]$name\$" /etc/hosts || echo "127.0.0.1 $name" >> /etc/hosts
done

#!/usr/bin/env bash
# 新しいマシンに足りないもの（Mono、Mono の SQLite、Xvfb、sqlite3、日本語フォント、ja_JP.UTF-8 ロケール）を入れる
set -euo pipefail
need=()
command -v mono >/dev/null || need+=(mono-complete)
[ -f /usr/lib/mono/4.5/Mono.Data.Sqlite.dll ] || need+=(libmono-sqlite4.0-cil)
command -v xvfb-run >/dev/null || need+=(xvfb xauth)
command -v sqlite3 >/dev/null || need+=(sqlite3)
fc-list 2>/dev/null | grep -qi "IPAGothic" || need+=(fonts-ipafont-gothic)
[ -f /etc/locale.gen ] || need+=(locales)
if [ ${#need[@]} -gt 0 ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y "${need[@]}"
fi
# Mono の Encoding.Default は C ライブラリのロケールの文字コードに従うので、ja_JP.UTF-8 を作る
if ! locale -a 2>/dev/null | grep -qi '^ja_JP\.utf8$'; then
    sed -i 's/^# *ja_JP.UTF-8 UTF-8/ja_JP.UTF-8 UTF-8/' /etc/locale.gen
    grep -q '^ja_JP.UTF-8 UTF-8' /etc/locale.gen || echo 'ja_JP.UTF-8 UTF-8' >> /etc/locale.gen
    locale-gen
fi

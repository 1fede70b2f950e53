<!DOCTYPE html>
<html lang="en">
<head>
  <meta charset="utf-8">
  <title>StarlyCode Studio web server</title>
</head>
<body>
  <h1>StarlyCode Studio web server</h1>
  <p>The web server is running (PHP <?php echo phpversion(); ?>). Your projects:</p>
  <ul>
<?php foreach (glob(__DIR__ . '/*', GLOB_ONLYDIR) as $dir) { $name = basename($dir); ?>
    <li><a href="<?php echo rawurlencode($name); ?>/"><?php echo htmlspecialchars($name); ?></a></li>
<?php } ?>
  </ul>
</body>
</html>
